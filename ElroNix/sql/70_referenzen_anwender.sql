-- ElroNix database: the reference tables (Referenztabellen), users and rights, backup. Run with the mariadb client (DELIMITER).
-- T-SQL @X is p_X; RETURN n is SET @RETURN_VALUE = n (README, The database).
SET NAMES utf8mb4;
DELIMITER $$

-- Reference forms ------------------------------------------------------------------------------------------------------
-- *Komplex (usp_SelectAnreden for frmAnreden) lists the rows not deleted but the fixed ident 0 (the empty choice of the cards,
-- end of this file; a new row carries 0 until it is saved), from one base table with its key: the forms write
-- back through SqlCommandBuilder or their own UPDATE (frmOrte, frmAnreden, frmMe, frmWarenGruppen). SORT*: the SRF with
-- unsorted rows last. usp_IdentityNew* insert a row and hand back its key in @identity.
CREATE OR REPLACE PROCEDURE usp_SelectOrteKomplex()
SELECT OrtIdent, DelFlag, LandIdent, Postleitzahl, Ort, SRF_Postleitzahl, SRF_Ort, Postfach, Sperre,
  IFNULL(SRF_Postleitzahl, 256) AS SORT_Plz, IFNULL(SRF_Ort, 256) AS SORT_Ort
 FROM tblOrte WHERE IFNULL(DelFlag, 0) = 0 AND OrtIdent <> 0 ORDER BY SORT_Plz, Postleitzahl, Ort$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewOrte(p_DelFlag TINYINT(1), p_LandIdent SMALLINT, p_Postleitzahl VARCHAR(10), p_Ort VARCHAR(50),
  p_SRF_Postleitzahl TINYINT UNSIGNED, p_SRF_Ort TINYINT UNSIGNED, p_Postfach TINYINT(1), p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblOrte (DelFlag, LandIdent, Postleitzahl, Ort, SRF_Postleitzahl, SRF_Ort, Postfach, Sperre)
  VALUES (p_DelFlag, p_LandIdent, p_Postleitzahl, p_Ort, p_SRF_Postleitzahl, p_SRF_Ort, p_Postfach, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectUmsatzsteuerKomplex()
SELECT UmsatzsteuerIdent, DelFlag, UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis, SRF, Sperre
  FROM tblUmsatzsteuer WHERE IFNULL(DelFlag, 0) = 0 ORDER BY UmsatzsteuerNummer, UmsatzsteuerVon$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewUmsatzsteuer(p_DelFlag TINYINT(1), p_UmsatzsteuerNummer TINYINT UNSIGNED, p_UmsatzsteuerSatz DECIMAL(5,2),
  p_SatzArt VARCHAR(3), p_UmsatzsteuerVon DATETIME(3), p_UmsatzsteuerBis DATETIME(3), p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblUmsatzsteuer (DelFlag, UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis, SRF, Sperre)
  VALUES (p_DelFlag, p_UmsatzsteuerNummer, p_UmsatzsteuerSatz, p_SatzArt, p_UmsatzsteuerVon, p_UmsatzsteuerBis, p_SRF, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectTitelKomplex()
SELECT TitelIdent, DelFlag, Titel, SRF, Sperre, SperreAPP FROM tblTitel WHERE IFNULL(DelFlag, 0) = 0 AND TitelIdent <> 0 ORDER BY SRF, Titel$$

-- Titel and Berufsbezeichnung 255 are the fixed company entries (below), so new rows take the next ident below it.
CREATE OR REPLACE PROCEDURE usp_IdentityNewTitel(p_DelFlag TINYINT(1), p_Titel VARCHAR(30), p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1),
  p_SperreAPP TINYINT(1), OUT p_identity INT)
BEGIN
  SELECT IFNULL(MAX(TitelIdent), 0) + 1 INTO p_identity FROM tblTitel WHERE TitelIdent < 255;
  INSERT INTO tblTitel (TitelIdent, DelFlag, Titel, SRF, Sperre, SperreAPP) VALUES (p_identity, p_DelFlag, p_Titel, p_SRF, p_Sperre, p_SperreAPP);
END$$

CREATE OR REPLACE PROCEDURE usp_SelectBerufsbezeichnungenKomplex()
SELECT BerufsbezeichnungsIdent, DelFlag, Berufsbezeichnung, SRF, Sperre FROM tblBerufsbezeichnungen
 WHERE IFNULL(DelFlag, 0) = 0 AND BerufsbezeichnungsIdent <> 0 ORDER BY SRF, Berufsbezeichnung$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewBerufsbezeichnungen(p_DelFlag TINYINT(1), p_Berufsbezeichnung VARCHAR(30), p_SRF TINYINT UNSIGNED,
  p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  SELECT IFNULL(MAX(BerufsbezeichnungsIdent), 0) + 1 INTO p_identity FROM tblBerufsbezeichnungen WHERE BerufsbezeichnungsIdent < 255;
  INSERT INTO tblBerufsbezeichnungen (BerufsbezeichnungsIdent, DelFlag, Berufsbezeichnung, SRF, Sperre)
  VALUES (p_identity, p_DelFlag, p_Berufsbezeichnung, p_SRF, p_Sperre);
END$$

CREATE OR REPLACE PROCEDURE usp_SelectBriefanredenKomplex()
SELECT BriefanredeIdent, DelFlag, BriefanredeKurzbezeichnung, Briefanrede, SRF, Sperre, SperreAPP FROM tblBriefanreden
 WHERE IFNULL(DelFlag, 0) = 0 AND BriefanredeIdent <> 0 ORDER BY SRF, Briefanrede$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewBriefanreden(p_DelFlag TINYINT(1), p_BriefanredeKurzbezeichnung VARCHAR(3), p_Briefanrede VARCHAR(60),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_SperreAPP TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblBriefanreden (DelFlag, BriefanredeKurzbezeichnung, Briefanrede, SRF, Sperre, SperreAPP)
  VALUES (p_DelFlag, p_BriefanredeKurzbezeichnung, p_Briefanrede, p_SRF, p_Sperre, p_SperreAPP);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectBriefgruesseKomplex()
SELECT BriefgrussIdent, DelFlag, BriefgrussKurzbezeichnung, Briefgruss, SRF, Sperre, SperreAPP FROM tblBriefgruesse
 WHERE IFNULL(DelFlag, 0) = 0 AND BriefgrussIdent <> 0 ORDER BY SRF, Briefgruss$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewBriefgruesse(p_DelFlag TINYINT(1), p_BriefgrussKurzbezeichnung VARCHAR(3), p_Briefgruss VARCHAR(60),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_SperreAPP TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblBriefgruesse (DelFlag, BriefgrussKurzbezeichnung, Briefgruss, SRF, Sperre, SperreAPP)
  VALUES (p_DelFlag, p_BriefgrussKurzbezeichnung, p_Briefgruss, p_SRF, p_Sperre, p_SperreAPP);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectSkontosKomplex()
SELECT SkontoIdent, DelFlag, SkontoBezeichnung, SkontoSatz1, SkontoZeitraum1, SkontoSatz2, SkontoZeitraum2, SkontoSatz3, SkontoZeitraum3,
  SkontoSatz4, SkontoZeitraum4, ZahlungsZiel, SumRndKenner, MaskenText, RechnungsText, AngebotsText, SkontoZusatz, SRF, Sperre, Bemerkung
 FROM tblSkontos WHERE IFNULL(DelFlag, 0) = 0 AND SkontoIdent <> 0 ORDER BY SRF, SkontoIdent$$

-- Ident 255 is the fixed "no cash discount" row of the documents (frmBuchungenSng), so new terms take the next ident below it.
-- frmSkontos sends an unlocked Sperre as NULL but keeps False in its row, which its later UPDATE compares: 0 is stored.
CREATE OR REPLACE PROCEDURE usp_IdentityNewSkontos(p_DelFlag TINYINT(1), p_SkontoBezeichnung VARCHAR(100),
  p_SkontoSatz1 DECIMAL(5,2), p_SkontoZeitraum1 TINYINT UNSIGNED, p_SkontoSatz2 DECIMAL(5,2), p_SkontoZeitraum2 TINYINT UNSIGNED,
  p_SkontoSatz3 DECIMAL(5,2), p_SkontoZeitraum3 TINYINT UNSIGNED, p_SkontoSatz4 DECIMAL(5,2), p_SkontoZeitraum4 TINYINT UNSIGNED,
  p_ZahlungsZiel SMALLINT, p_SumRndKenner TINYINT UNSIGNED, p_MaskenText VARCHAR(300), p_RechnungsText VARCHAR(1000),
  p_AngebotsText VARCHAR(1000), p_SkontoZusatz VARCHAR(1000), p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_Bemerkung LONGTEXT,
  OUT p_identity INT)
BEGIN
  SELECT IFNULL(MAX(SkontoIdent), 0) + 1 INTO p_identity FROM tblSkontos WHERE SkontoIdent < 255;
  INSERT INTO tblSkontos (SkontoIdent, DelFlag, SkontoBezeichnung, SkontoSatz1, SkontoZeitraum1, SkontoSatz2, SkontoZeitraum2, SkontoSatz3,
    SkontoZeitraum3, SkontoSatz4, SkontoZeitraum4, ZahlungsZiel, SumRndKenner, MaskenText, RechnungsText, AngebotsText, SkontoZusatz, SRF, Sperre, Bemerkung)
  VALUES (p_identity, p_DelFlag, p_SkontoBezeichnung, p_SkontoSatz1, p_SkontoZeitraum1, p_SkontoSatz2, p_SkontoZeitraum2, p_SkontoSatz3,
    p_SkontoZeitraum3, p_SkontoSatz4, p_SkontoZeitraum4, p_ZahlungsZiel, p_SumRndKenner, p_MaskenText, p_RechnungsText, p_AngebotsText,
    p_SkontoZusatz, p_SRF, IFNULL(p_Sperre, 0), p_Bemerkung);
END$$

CREATE OR REPLACE PROCEDURE usp_SelectJournalTexteKomplex()
SELECT JNBuchungstextIdent, DelFlag, JNBuchungsText, JNBuchungsEingangsText, SRF, Sperre FROM tblJournalTexte
 WHERE IFNULL(DelFlag, 0) = 0 ORDER BY SRF, JNBuchungsText$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewJournalTexte(p_DelFlag TINYINT(1), p_JNBuchungsText VARCHAR(50), p_JNBuchungsEingangsText TINYINT(1),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblJournalTexte (DelFlag, JNBuchungsText, JNBuchungsEingangsText, SRF, Sperre)
  VALUES (p_DelFlag, p_JNBuchungsText, p_JNBuchungsEingangsText, p_SRF, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectLaenderKomplex()
SELECT LandIdent, DelFlag, LandKurzbezeichnung, Land, SRF, Sperre FROM tblLaender WHERE IFNULL(DelFlag, 0) = 0 AND LandIdent <> 0 ORDER BY SRF, Land$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewLaender(p_DelFlag TINYINT(1), p_LandKurzBezeichnung VARCHAR(3), p_Land VARCHAR(30), p_SRF TINYINT UNSIGNED,
  p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblLaender (DelFlag, LandKurzbezeichnung, Land, SRF, Sperre) VALUES (p_DelFlag, p_LandKurzBezeichnung, p_Land, p_SRF, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectMahntexteKomplex()
SELECT MahntextIdent, DelFlag, Mahnbeschreibung, Mahnstufe, Mahntitel, MahntitelKB, MahnObertext, MahnUntertext, Journalausgabe, Favorit,
  Mahnkosten, TageNeueStufe, SRF, Sperre, VersendungsformIdent, SendungsartIdent, VorausverfuegungsIdent, Bemerkung
 FROM tblMahntexte WHERE IFNULL(DelFlag, 0) = 0 ORDER BY Mahnstufe, SRF, Mahnbeschreibung$$

-- frmMahntexte sends an SRF of 0 as NULL but keeps 0 in its row, which its later UPDATE compares: 0 is stored.
CREATE OR REPLACE PROCEDURE usp_IdentityNewMahntexte(p_DelFlag TINYINT(1), p_Mahnbeschreibung VARCHAR(100), p_Mahnstufe TINYINT UNSIGNED,
  p_Mahntitel VARCHAR(40), p_MahntitelKB VARCHAR(10), p_MahnObertext LONGTEXT, p_MahnUntertext LONGTEXT, p_Journalausgabe TINYINT(1),
  p_Favorit TINYINT(1), p_Mahnkosten DECIMAL(19,4), p_TageNeueStufe TINYINT UNSIGNED, p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1),
  p_VersendungsformIdent SMALLINT, p_SendungsartIdent SMALLINT, p_VorausverfuegungsIdent SMALLINT, p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblMahntexte (DelFlag, Mahnbeschreibung, Mahnstufe, Mahntitel, MahntitelKB, MahnObertext, MahnUntertext, Journalausgabe, Favorit,
    Mahnkosten, TageNeueStufe, SRF, Sperre, VersendungsformIdent, SendungsartIdent, VorausverfuegungsIdent, Bemerkung)
  VALUES (p_DelFlag, p_Mahnbeschreibung, p_Mahnstufe, p_Mahntitel, p_MahntitelKB, p_MahnObertext, p_MahnUntertext, p_Journalausgabe, p_Favorit,
    p_Mahnkosten, p_TageNeueStufe, IFNULL(p_SRF, 0), p_Sperre, p_VersendungsformIdent, p_SendungsartIdent, p_VorausverfuegungsIdent, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectAdressartenKomplex()
SELECT AdressartIdent, DelFlag, AdressartKurzbezeichnung, Adressart, AdressenSperre, LieferantenSperre, SRF, Sperre FROM tblAdressArten
 WHERE IFNULL(DelFlag, 0) = 0 AND AdressartIdent <> 0 ORDER BY SRF, Adressart$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAdressArten(p_DelFlag TINYINT(1), p_AdressartKurzBezeichnung VARCHAR(3), p_Adressart VARCHAR(30),
  p_AdressenSperre TINYINT(1), p_LieferantenSperre TINYINT(1), p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblAdressArten (DelFlag, AdressartKurzbezeichnung, Adressart, AdressenSperre, LieferantenSperre, SRF, Sperre)
  VALUES (p_DelFlag, p_AdressartKurzBezeichnung, p_Adressart, p_AdressenSperre, p_LieferantenSperre, p_SRF, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectAdressgruppenKomplex()
SELECT AdressgruppenIdent, DelFlag, AdressgruppenKurzbezeichnung, AdressgruppenBezeichnung, SRF, Sperre, LieferantenSperre FROM tblAdressGruppen
 WHERE IFNULL(DelFlag, 0) = 0 AND AdressgruppenIdent <> 0 ORDER BY SRF, AdressgruppenBezeichnung$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAdressGruppen(p_DelFlag TINYINT(1), p_AdressGruppenKurzBezeichnung VARCHAR(3),
  p_AdressGruppenBezeichnung VARCHAR(50), p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_LieferantenSperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblAdressGruppen (DelFlag, AdressgruppenKurzbezeichnung, AdressgruppenBezeichnung, SRF, Sperre, LieferantenSperre)
  VALUES (p_DelFlag, p_AdressGruppenKurzBezeichnung, p_AdressGruppenBezeichnung, p_SRF, p_Sperre, p_LieferantenSperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectAnreden()
SELECT AnredeIdent, DelFlag, AnredeKurzbezeichnung, Anrede, StdBriefanredeIdent, StdBriefgrussIdent, SRF, Sperre, SperreAPP, Privatanrede,
  IFNULL(SRF, 256) AS SORT
 FROM tblAnreden WHERE IFNULL(DelFlag, 0) = 0 AND AnredeIdent <> 0 ORDER BY SORT, Anrede$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAnreden(p_DelFlag TINYINT(1), p_AnredeKurzbezeichnung VARCHAR(3), p_Anrede VARCHAR(40),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_SperreAPP TINYINT(1), p_Privatanrede TINYINT(1), p_StdBriefanredeIdent TINYINT UNSIGNED,
  p_StdBriefgrussIdent TINYINT UNSIGNED, OUT p_identity INT)
BEGIN
  INSERT INTO tblAnreden (DelFlag, AnredeKurzbezeichnung, Anrede, SRF, Sperre, SperreAPP, Privatanrede, StdBriefanredeIdent, StdBriefgrussIdent)
  VALUES (p_DelFlag, p_AnredeKurzbezeichnung, p_Anrede, p_SRF, p_Sperre, p_SperreAPP, p_Privatanrede, p_StdBriefanredeIdent, p_StdBriefgrussIdent);
  SET p_identity = LAST_INSERT_ID();
END$$

-- frmMe lists with usp_SelectMeKomplex (20_start.sql). The program keeps unit idents in bytes and 255 is the fixed Euro unit,
-- so a new unit takes the next ident below it.
CREATE OR REPLACE PROCEDURE usp_IdentityNewMe(p_DelFlag TINYINT(1), p_MeBezeichnungKurz VARCHAR(10), p_MeBezeichnung VARCHAR(30),
  p_MeGruppe VARCHAR(15), p_SRFGruppe TINYINT UNSIGNED, p_BasisMe TINYINT(1), p_BasisfaktorWert BIGINT, p_BasisfaktorPotenz SMALLINT,
  p_BasisMeIdent SMALLINT, p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  SELECT IFNULL(MAX(MeIdent), 0) + 1 INTO p_identity FROM tblMe WHERE MeIdent < 255;
  INSERT INTO tblMe (MeIdent, DelFlag, MeBezeichnungKurz, MeBezeichnung, MeGruppe, SRFGruppe, BasisMe, BasisfaktorWert, BasisfaktorPotenz,
    BasisMeIdent, SRF, Sperre)
  VALUES (p_identity, p_DelFlag, p_MeBezeichnungKurz, p_MeBezeichnung, p_MeGruppe, p_SRFGruppe, p_BasisMe, p_BasisfaktorWert, p_BasisfaktorPotenz,
    p_BasisMeIdent, p_SRF, p_Sperre);
END$$

CREATE OR REPLACE PROCEDURE usp_SelectWarenGruppenKomplex()
SELECT WarenGruppenIdent, DelFlag, WarenGruppe, WarengrpRabatt, WarengrpRabattVon, WarengrpRabattBis, WarengrpRabattBasis, WarengrpRabattArt,
  WarengrpRabattVerfahren, SRF, Sperre, IFNULL(SRF, 256) AS SORT
 FROM tblWarenGruppen WHERE IFNULL(DelFlag, 0) = 0 AND WarenGruppenIdent <> 0 ORDER BY SORT, WarenGruppe$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewWarenGruppen(p_DelFlag TINYINT(1), p_WarenGruppe VARCHAR(40), p_WarengrpRabatt TINYINT(1),
  p_WarengrpRabattVon DATETIME(3), p_WarengrpRabattBis DATETIME(3), p_WarengrpRabattBasis TINYINT UNSIGNED, p_WarengrpRabattVerfahren TINYINT UNSIGNED,
  p_WarengrpRabattArt TINYINT UNSIGNED, p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblWarenGruppen (DelFlag, WarenGruppe, WarengrpRabatt, WarengrpRabattVon, WarengrpRabattBis, WarengrpRabattBasis,
    WarengrpRabattVerfahren, WarengrpRabattArt, SRF, Sperre)
  VALUES (p_DelFlag, p_WarenGruppe, p_WarengrpRabatt, p_WarengrpRabattVon, p_WarengrpRabattBis, p_WarengrpRabattBasis,
    p_WarengrpRabattVerfahren, p_WarengrpRabattArt, p_SRF, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectZustellungsvermerkeKomplex()
SELECT ZustellungsvermerkIdent, DelFlag, Zustellungsvermerk, Gruppe, SRF, Sperre, SperreDokument, SperreMahnung, SperreBericht,
  SperreKorrespondenz, SperreVersand
 FROM tblZustellungsvermerke WHERE IFNULL(DelFlag, 0) = 0 AND ZustellungsvermerkIdent <> 0 ORDER BY Gruppe, SRF, Zustellungsvermerk$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewZustellungsvermerke(p_DelFlag TINYINT(1), p_Zustellungsvermerk VARCHAR(60), p_Gruppe VARCHAR(2),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_SperreDokument TINYINT(1), p_SperreMahnung TINYINT(1), p_SperreBericht TINYINT(1),
  p_SperreKorrespondenz TINYINT(1), p_SperreVersand TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblZustellungsvermerke (DelFlag, Zustellungsvermerk, Gruppe, SRF, Sperre, SperreDokument, SperreMahnung, SperreBericht,
    SperreKorrespondenz, SperreVersand)
  VALUES (p_DelFlag, p_Zustellungsvermerk, p_Gruppe, p_SRF, p_Sperre, p_SperreDokument, p_SperreMahnung, p_SperreBericht,
    p_SperreKorrespondenz, p_SperreVersand);
  SET p_identity = LAST_INSERT_ID();
END$$

-- Users and rights -----------------------------------------------------------------------------------------------------
CREATE OR REPLACE PROCEDURE usp_IdentityNewAnwenderDetails(p_LogInName VARCHAR(20), p_Passwort VARCHAR(32), p_NewPWAfterReset TINYINT(1),
  p_MultiLogIn TINYINT(1), p_LogInAktiv TINYINT(1), p_LogInSperre TINYINT(1), p_ZugriffsrechteUmkehr TINYINT(1), p_Sperre TINYINT(1),
  p_ZRAnwenderVerweis SMALLINT, p_AnredeIdent TINYINT UNSIGNED, p_BerufsbezeichnungsIdent SMALLINT, p_TitelIdent TINYINT UNSIGNED,
  p_Nachname VARCHAR(50), p_Vorname VARCHAR(50), p_Abteilung VARCHAR(50), p_DruckenAbteilung TINYINT(1), p_Position VARCHAR(50),
  p_Funktion VARCHAR(50), p_Telefon VARCHAR(30), p_TelefonDW VARCHAR(10), p_Telefon2 VARCHAR(30), p_Telefon2DW VARCHAR(10),
  p_MobilTelefon VARCHAR(20), p_FAX VARCHAR(30), p_FAXDW VARCHAR(10), p_eMailAdresse VARCHAR(50), p_BriefanredeIdent TINYINT UNSIGNED,
  p_BriefgrussIdent TINYINT UNSIGNED, p_Geburtstag DATETIME(3), p_Unterschrift LONGTEXT, p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblAnwenderDetails (DelFlag, LogInName, Passwort, NewPWAfterReset, MultiLogIn, LogInAktiv, LogInSperre, ZugriffsrechteUmkehr, Sperre,
    ZRAnwenderVerweis, AnredeIdent, BerufsbezeichnungsIdent, TitelIdent, Nachname, Vorname, Abteilung, DruckenAbteilung, Position, Funktion,
    Telefon, TelefonDW, Telefon2, Telefon2DW, MobilTelefon, FAX, FAXDW, eMailAdresse, BriefanredeIdent, BriefgrussIdent, Geburtstag,
    Unterschrift, Bemerkung)
  VALUES (0, p_LogInName, p_Passwort, p_NewPWAfterReset, p_MultiLogIn, p_LogInAktiv, p_LogInSperre, p_ZugriffsrechteUmkehr, p_Sperre,
    p_ZRAnwenderVerweis, p_AnredeIdent, p_BerufsbezeichnungsIdent, p_TitelIdent, p_Nachname, p_Vorname, p_Abteilung, p_DruckenAbteilung,
    p_Position, p_Funktion, p_Telefon, p_TelefonDW, p_Telefon2, p_Telefon2DW, p_MobilTelefon, p_FAX, p_FAXDW, p_eMailAdresse,
    p_BriefanredeIdent, p_BriefgrussIdent, p_Geburtstag, p_Unterschrift, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAnwenderZugriffsrechte(p_DelFlag TINYINT(1), p_AnwenderdetailsIdent SMALLINT, p_ZRKennung VARCHAR(15),
  p_Standardwahl TINYINT(1), p_ZRRead TINYINT(1), p_ZRWrite TINYINT(1), p_ZRNew TINYINT(1), p_ZRDelete TINYINT(1), p_ZRExecute TINYINT(1),
  p_ZRDatumVon DATETIME(3), p_ZRDatumBis DATETIME(3), p_Sperre TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblAnwenderZugriffsrechte (DelFlag, AnwenderdetailsIdent, ZRKennung, Standardwahl, ZRRead, ZRWrite, ZRNew, ZRDelete, ZRExecute,
    ZRDatumVon, ZRDatumBis, Sperre, Bemerkung)
  VALUES (p_DelFlag, p_AnwenderdetailsIdent, p_ZRKennung, p_Standardwahl, p_ZRRead, p_ZRWrite, p_ZRNew, p_ZRDelete, p_ZRExecute,
    p_ZRDatumVon, p_ZRDatumBis, p_Sperre, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

-- The server login of a user (fctDB_AnwenderNew/-Delete). The stand-in admits every login name as given (there are no
-- server logins to create or drop); the user's own row in tblAnwenderDetails decides the program login.
CREATE OR REPLACE PROCEDURE usp_DB_AnwenderNew(p_LogInName VARCHAR(20)) SET @RETURN_VALUE = 0$$
CREATE OR REPLACE PROCEDURE usp_DB_AnwenderDelete(p_LogInName VARCHAR(20)) SET @RETURN_VALUE = 0$$

-- Backup / restore: the procedure leaves the T-SQL statement in @TSQL and the stand-in runs it after the call
-- (BACKUP through mariadb-dump, RESTORE through the mariadb client); a failure comes back as an SQL error.
CREATE OR REPLACE PROCEDURE usp_UtilDB_Backup(p_Pfad VARCHAR(500))
SET @TSQL = CONCAT('BACKUP DATABASE ', DATABASE(), ' TO DISK = ''', REPLACE(p_Pfad, '''', ''''''), ''' WITH INIT')$$

CREATE OR REPLACE PROCEDURE usp_UtilDB_Restore(p_Pfad VARCHAR(500))
SET @TSQL = CONCAT('RESTORE DATABASE ', DATABASE(), ' FROM DISK = ''', REPLACE(p_Pfad, '''', ''''''), ''' WITH RECOVERY')$$

DELIMITER ;

-- Rows the program defines ------------------------------------------------------------------------------------------
-- Ident 0, the empty choice that the cards' lists show first and write for "none chosen", comes with 30_adressen.sql,
-- 40_artikel.sql and 50_buchungen.sql (Land 0 here); the Komplex lists above leave it out. Land 1 is Germany (frmOrte: default
-- country, 5-digit postcodes); Adressart 3 is a project address (frmAlternativAdressenQuickSng, frmDataCenter); Skonto 1 needs
-- no texts (frmSkontos); Me 255 is the Euro unit of discounts by price or turnover (frmArtikelRabatteSng).
SET @sqle_mode = @@sql_mode, SESSION sql_mode = CONCAT(@@sql_mode, ',NO_AUTO_VALUE_ON_ZERO');
INSERT IGNORE INTO tblLaender (LandIdent, DelFlag, LandKurzbezeichnung, Land, SRF, Sperre) VALUES (0, 0, '---', '---', 0, 0), (1, 0, 'D', 'Deutschland', NULL, 0);
INSERT IGNORE INTO tblAdressArten (AdressartIdent, DelFlag, AdressartKurzbezeichnung, Adressart, AdressenSperre, LieferantenSperre, SRF, Sperre)
VALUES (3, 0, 'PRJ', 'Projekt', 0, 0, NULL, 0);
INSERT IGNORE INTO tblSkontos (SkontoIdent, DelFlag, SkontoBezeichnung, Sperre) VALUES (1, 0, 'Ohne Skonto', 0);
INSERT IGNORE INTO tblMe (MeIdent, DelFlag, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisMe, Sperre) VALUES (255, 0, '€', 'Euro', 'Sonstige', 0, 0);
SET SESSION sql_mode = @sqle_mode;

-- The access areas the program tests (ZRRef: reference tables; ZRAlle: the other areas). Aktiv: the rights that apply to
-- the area (R read, W write, N new, D delete, X execute: print, report, run); Std: the default of a new rights row (read).
INSERT INTO tblAnwenderZRNamen (ZRKennung, DelFlag, ZRName, ZRNameUG1, ZRNameUG2, Beschreibung, ZRReadAktiv, ZRWriteAktiv, ZRNewAktiv,
  ZRDeleteAktiv, ZRExecuteAktiv, ZRReadStd, ZRWriteStd, ZRNewStd, ZRDeleteStd, ZRExecuteStd, SRF, Sperre) VALUES
('SD_ADR', 0, 'Stammdaten', 'Kunden', NULL, 'Kunden (Adressen) ansehen, bearbeiten, anlegen, kopieren, löschen', 1,1,1,1,0, 1,0,0,0,0, 1, 0),
('ADR_AA', 0, 'Stammdaten', 'Kunden', 'Alternativadressen', 'Alternativadressen der Kunden', 1,1,1,1,0, 1,0,0,0,0, 2, 0),
('ADR_AP', 0, 'Stammdaten', 'Kunden', 'Ansprechpartner', 'Ansprechpartner der Kunden', 1,1,1,1,0, 1,0,0,0,0, 3, 0),
('ADR_KUP', 0, 'Stammdaten', 'Kunden', 'Kundenpreise', 'Kundenpreise der Kunden', 1,1,1,1,0, 1,0,0,0,0, 4, 0),
('ADR_NOT', 0, 'Stammdaten', 'Kunden', 'Notizen', 'Notizen zu Kunden', 1,1,1,1,0, 1,0,0,0,0, 5, 0),
('SD_ART', 0, 'Stammdaten', 'Artikel', NULL, 'Artikel ansehen, bearbeiten, anlegen, kopieren, löschen', 1,1,1,1,0, 1,0,0,0,0, 10, 0),
('ART_VAR', 0, 'Stammdaten', 'Artikel', 'Varianten', 'Artikelvarianten', 1,1,1,1,0, 1,0,0,0,0, 11, 0),
('ART_STDP', 0, 'Stammdaten', 'Artikel', 'Standardpreise', 'Standardpreise der Artikel', 1,1,1,1,0, 1,0,0,0,0, 12, 0),
('ART_SOP', 0, 'Stammdaten', 'Artikel', 'Sonderpreise', 'Sonderpreise der Artikel', 1,1,1,1,0, 1,0,0,0,0, 13, 0),
('ART_ARTR', 0, 'Stammdaten', 'Artikel', 'Artikelrabatte', 'Rabatte der Artikel', 1,1,1,1,0, 1,0,0,0,0, 14, 0),
('ART_KUP', 0, 'Stammdaten', 'Artikel', 'Kundenpreise', 'Kundenpreise der Artikel', 1,1,1,1,0, 1,0,0,0,0, 15, 0),
('ART_LAG', 0, 'Stammdaten', 'Artikel', 'Lager', 'Lager der Artikel; Ausführen: Lagerliste drucken', 1,1,1,1,1, 1,0,0,0,0, 16, 0),
('ART_NOT', 0, 'Stammdaten', 'Artikel', 'Notizen', 'Notizen zu Artikeln', 1,1,1,1,0, 1,0,0,0,0, 17, 0),
('SD_LIEF', 0, 'Stammdaten', 'Lieferanten', NULL, 'Lieferanten ansehen, bearbeiten, anlegen, kopieren, löschen', 1,1,1,1,0, 1,0,0,0,0, 20, 0),
('LIEF_AA', 0, 'Stammdaten', 'Lieferanten', 'Alternativadressen', 'Alternativadressen der Lieferanten', 1,1,1,1,0, 1,0,0,0,0, 21, 0),
('LIEF_AP', 0, 'Stammdaten', 'Lieferanten', 'Ansprechpartner', 'Ansprechpartner der Lieferanten', 1,1,1,1,0, 1,0,0,0,0, 22, 0),
('LIEF_NOT', 0, 'Stammdaten', 'Lieferanten', 'Notizen', 'Notizen zu Lieferanten', 1,1,1,1,0, 1,0,0,0,0, 23, 0),
('VK_RG', 0, 'Verkauf', 'Rechnungen', NULL, 'Rechnungen; Ausführen: Vorschau und Druck', 1,1,1,1,1, 1,0,0,0,0, 30, 0),
('VK_LS', 0, 'Verkauf', 'Lieferscheine', NULL, 'Lieferscheine; Ausführen: Vorschau und Druck', 1,1,1,1,1, 1,0,0,0,0, 31, 0),
('VK_GS', 0, 'Verkauf', 'Gutschriften', NULL, 'Gutschriften; Ausführen: Vorschau und Druck', 1,1,1,1,1, 1,0,0,0,0, 32, 0),
('VK_AG', 0, 'Verkauf', 'Angebote', NULL, 'Angebote; Ausführen: Vorschau und Druck', 1,1,1,1,1, 1,0,0,0,0, 33, 0),
('VK_AGB', 0, 'Verkauf', 'Auftragsbestätigungen', NULL, 'Auftragsbestätigungen; Ausführen: Vorschau und Druck', 1,1,1,1,1, 1,0,0,0,0, 34, 0),
('VK_BG', 0, 'Verkauf', 'Bestellungen', 'Druck', 'Vorschau und Druck der Bestellungen', 1,0,0,0,1, 1,0,0,0,0, 35, 0),
('EK_BG', 0, 'Einkauf', 'Bestellungen', NULL, 'Bestellungen; Ausführen: Vorschau und Druck', 1,1,1,1,1, 1,0,0,0,0, 40, 0),
('FI_JOU', 0, 'Finanzen', 'Journal', NULL, 'Zahlungsjournal', 1,1,1,1,0, 1,0,0,0,0, 50, 0),
('FI_OP', 0, 'Finanzen', 'Offene Posten', NULL, 'Offene Posten bearbeiten', 1,1,0,0,0, 1,0,0,0,0, 51, 0),
('FI_MN', 0, 'Finanzen', 'Mahnungen', NULL, 'Mahnungen bearbeiten; Ausführen: Vorschau und Druck', 1,1,0,0,1, 1,0,0,0,0, 52, 0),
('NOT', 0, 'Notizen', 'Globale Notizen', NULL, 'Notizen ohne Kunde, Artikel oder Lieferant', 1,1,1,1,0, 1,0,0,0,0, 60, 0),
('WVAlle', 0, 'Wiedervorlagen', NULL, NULL, 'Wiedervorlagen ansehen, bearbeiten, anlegen', 1,1,1,0,0, 1,0,0,0,0, 61, 0),
('RV_AA', 0, 'Übersichten', 'Alternativadressen', NULL, 'Übersicht der Alternativadressen', 1,0,0,0,0, 1,0,0,0,0, 70, 0),
('RV_AP', 0, 'Übersichten', 'Ansprechpartner', NULL, 'Übersicht der Ansprechpartner', 1,0,0,0,0, 1,0,0,0,0, 71, 0),
('RV_LAVAR', 0, 'Übersichten', 'Lager', NULL, 'Übersicht des Lagers; Ausführen: Lagerliste drucken', 1,0,0,0,1, 1,0,0,0,0, 72, 0),
('RV_NOT', 0, 'Übersichten', 'Notizen', NULL, 'Übersicht der Notizen', 1,0,0,0,0, 1,0,0,0,0, 73, 0),
('RV_WV', 0, 'Übersichten', 'Wiedervorlagen', NULL, 'Übersicht der Wiedervorlagen', 1,0,0,0,0, 1,0,0,0,0, 74, 0),
('FENBETO', 0, 'Sachmerkmal-Leisten', NULL, NULL, 'Sachmerkmal-Leisten (FENBETO) und ihre Merkmale', 1,1,1,1,0, 1,0,0,0,0, 80, 0),
('ORT', 0, 'Referenztabellen', 'Orte', NULL, 'Orte und Postleitzahlen', 1,1,1,1,0, 1,0,0,0,0, 90, 0),
('SST', 0, 'Referenztabellen', 'Umsatzsteuer', NULL, 'Umsatzsteuer-Sätze', 1,1,1,1,0, 1,0,0,0,0, 91, 0),
('TIT', 0, 'Referenztabellen', 'Titel', NULL, 'Titel', 1,1,1,1,0, 1,0,0,0,0, 92, 0),
('BB', 0, 'Referenztabellen', 'Berufsbezeichnungen', NULL, 'Berufsbezeichnungen', 1,1,1,1,0, 1,0,0,0,0, 93, 0),
('BAR', 0, 'Referenztabellen', 'Briefanreden', NULL, 'Briefanreden', 1,1,1,1,0, 1,0,0,0,0, 94, 0),
('BGR', 0, 'Referenztabellen', 'Briefgrüße', NULL, 'Briefgrüße', 1,1,1,1,0, 1,0,0,0,0, 95, 0),
('SKT', 0, 'Referenztabellen', 'Skontos', NULL, 'Skontos (Zahlungsbedingungen)', 1,1,1,1,0, 1,0,0,0,0, 96, 0),
('JT', 0, 'Referenztabellen', 'Journaltexte', NULL, 'Buchungstexte des Journals', 1,1,1,1,0, 1,0,0,0,0, 97, 0),
('LDR', 0, 'Referenztabellen', 'Länder', 'Mahntexte', 'Länder und Mahntexte', 1,1,1,1,0, 1,0,0,0,0, 98, 0),
('ADA', 0, 'Referenztabellen', 'Adressarten', NULL, 'Adressarten', 1,1,1,1,0, 1,0,0,0,0, 99, 0),
('ADG', 0, 'Referenztabellen', 'Adressgruppen', NULL, 'Adressgruppen', 1,1,1,1,0, 1,0,0,0,0, 100, 0),
('AR', 0, 'Referenztabellen', 'Anreden', NULL, 'Anreden', 1,1,1,1,0, 1,0,0,0,0, 101, 0),
('ME', 0, 'Referenztabellen', 'Mengeneinheiten', NULL, 'Mengeneinheiten', 1,1,1,1,0, 1,0,0,0,0, 102, 0),
('WAG', 0, 'Referenztabellen', 'Warengruppen', NULL, 'Warengruppen', 1,1,1,1,0, 1,0,0,0,0, 103, 0),
('ZSVM', 0, 'Referenztabellen', 'Zustellungsvermerke', NULL, 'Zustellungsvermerke', 1,1,1,1,0, 1,0,0,0,0, 104, 0),
('ZR', 0, 'System', 'Zugriffsrechte', NULL, 'Zugriffsrechte der Anwender', 1,1,1,1,0, 1,0,0,0,0, 110, 0),
('SYS_USRZR', 0, 'System', 'Anwender-Verwaltung', NULL, 'Anwender und Zugriffsrechte (nur Administrator)', 0,0,0,0,1, 0,0,0,0,0, 111, 0),
('SYS_SETT', 0, 'System', 'Einstellungen', NULL, 'Einstellungen (nur Administrator)', 0,0,0,0,1, 0,0,0,0,0, 112, 0),
('SYS_BURS', 0, 'System', 'Datensicherung', NULL, 'Daten sichern und wiederherstellen (nur Administrator)', 0,0,0,0,1, 0,0,0,0,0, 113, 0);

-- System settings whose controls in frmEinstellungen hold no 0 (their first choice); position numbers step by it (frmBuchungenSng)
INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv)
SELECT n, 1, 'Byte', 'S', w, 0, 1 FROM (SELECT 'DefPosStellen' AS n, '2' AS w UNION ALL SELECT 'DefPosNumericStufung', '1') d
 WHERE NOT EXISTS (SELECT 1 FROM tblSettings s WHERE s.Name = d.n AND s.Bereich = 'S');
