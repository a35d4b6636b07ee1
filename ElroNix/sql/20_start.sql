-- ElroNix database: procedures and functions of the program's start (login, licence, users and rights, settings,
-- the data pools of modDB and the overviews of the main window). Run with the mariadb client (DELIMITER).
-- T-SQL @X is p_X; RETURN n is SET @RETURN_VALUE = n (README, The database).
SET NAMES utf8mb4;
DELIMITER $$

-- Login, licence, seats ---------------------------------------------------------------------------------------------
-- Clears the login mark of sessions whose heartbeat (usp_SetLogInAktivCurrentTime, every 30 s) has stopped.
CREATE PROCEDURE usp_CheckLoginAktivCurrentTime()
BEGIN
  UPDATE tblAnwenderDetails SET LogInAktiv = 0
   WHERE LogInAktiv = 1 AND (LogInAktivCurrentTime IS NULL OR LogInAktivCurrentTime < NOW(3) - INTERVAL 2 MINUTE);
  SET @RETURN_VALUE = 0;
END$$

CREATE PROCEDURE usp_SetLogInAktivCurrentTime(p_AnwenderdetailsIdent SMALLINT)
BEGIN
  UPDATE tblAnwenderDetails SET LogInAktivCurrentTime = NOW(3) WHERE AnwenderdetailsIdent = p_AnwenderdetailsIdent;
  SET @RETURN_VALUE = 0;
END$$

-- Licence key check: the key algorithm is not part of the program, so every key is refused (no key type, status 1).
CREATE PROCEDURE usp_CheckAnwenderKey(p_KeyInformation CHAR(12), OUT p_KeyArt CHAR(1), OUT p_AnzLizenzen SMALLINT,
  OUT p_DemoExtension TINYINT UNSIGNED, OUT p_AnzExtTage TINYINT UNSIGNED, OUT p_ResetNr TINYINT UNSIGNED)
BEGIN
  SET p_KeyArt = '', p_AnzLizenzen = 0, p_DemoExtension = 0, p_AnzExtTage = 0, p_ResetNr = 0;
  SET @RETURN_VALUE = 1;
END$$

-- Seats: with no accepted licence key the program runs as the demo, which has one seat.
CREATE PROCEDURE usp_CheckAnwenderLogin(OUT p_MaxLizenzen SMALLINT, OUT p_AktuelleLogin SMALLINT)
BEGIN
  SET p_MaxLizenzen = 1;
  SELECT COUNT(*) INTO p_AktuelleLogin FROM tblAnwenderDetails WHERE LogInAktiv = 1 AND IFNULL(DelFlag, 0) = 0;
  SET @RETURN_VALUE = 0;
END$$

CREATE PROCEDURE usp_UDF_MD5(p_Wert VARCHAR(8000), OUT p_MD5Code CHAR(32))
BEGIN
  SET p_MD5Code = MD5(p_Wert);
  SET @RETURN_VALUE = 0;
END$$

-- Users, rights, settings (the user and settings pools write back through SqlCommandBuilder: one base table each)
CREATE PROCEDURE usp_SelectAnwenderLizenzen()
SELECT AnwenderLizenzenIdent, InstallationsDatum, DemoEndedatum, DemoExtension, ResetNr, KeyInformation FROM tblAnwenderLizenzen
 ORDER BY AnwenderLizenzenIdent$$

CREATE PROCEDURE usp_SelectAnwenderDetailsKomplex()
SELECT AnwenderdetailsIdent, DelFlag, LogInName, Passwort, NewPWAfterReset, MultiLogIn, LogInAktiv, LogInSperre, LetzterLogIn,
  ZugriffsrechteUmkehr, Sperre, ZRAnwenderVerweis, AnredeIdent, BerufsbezeichnungsIdent, TitelIdent, Nachname, Vorname, Abteilung,
  DruckenAbteilung, Position, Funktion, Telefon, TelefonDW, Telefon2, Telefon2DW, MobilTelefon, FAX, FAXDW, eMailAdresse,
  BriefanredeIdent, BriefgrussIdent, Geburtstag, Unterschrift, Bemerkung
 FROM tblAnwenderDetails ORDER BY AnwenderdetailsIdent$$

-- Ident 0 is the empty choice ('---'): no user (frmAnwender: no rights reference; frmWiedervorlagenSng leaves it out).
-- The ident stays smallint like the columns it is chosen for.
CREATE PROCEDURE usp_SelectAnwenderDetailsOption()
BEGIN
  DECLARE Keiner SMALLINT DEFAULT 0;
  SELECT Keiner AS AnwenderdetailsIdent, '---' AS LogInName, '---' AS Name, 0 AS DelFlag, 0 AS Sperre
  UNION ALL
  SELECT AnwenderdetailsIdent, LogInName, NULLIF(CONCAT_WS(' ', Nachname, Vorname), ''), DelFlag, Sperre FROM tblAnwenderDetails
   ORDER BY AnwenderdetailsIdent > 0, LogInName;
END$$

CREATE PROCEDURE usp_SelectAnwenderZRNamenKomplex()
SELECT ZRKennung, DelFlag, ZRName, ZRNameUG1, ZRNameUG2, Beschreibung, ZRReadAktiv, ZRWriteAktiv, ZRNewAktiv, ZRDeleteAktiv, ZRExecuteAktiv,
  ZRReadStd, ZRWriteStd, ZRNewStd, ZRDeleteStd, ZRExecuteStd, SRF, Sperre FROM tblAnwenderZRNamen WHERE IFNULL(DelFlag, 0) = 0 ORDER BY SRF, ZRKennung$$

CREATE PROCEDURE usp_SelectAnwenderZugriffsrechteKomplex(p_AnwenderIdent SMALLINT)
SELECT z.AnwenderZRIdent, z.DelFlag, z.AnwenderdetailsIdent, z.ZRKennung, z.Standardwahl, z.ZRRead, z.ZRWrite, z.ZRNew, z.ZRDelete,
  z.ZRExecute, z.ZRDatumVon, z.ZRDatumBis, z.Sperre, z.Bemerkung, n.ZRName, n.Beschreibung AS ZRNameBeschreibung, n.ZRNameUG1, n.ZRNameUG2,
  n.SRF, n.ZRReadAktiv, n.ZRWriteAktiv, n.ZRNewAktiv, n.ZRDeleteAktiv, n.ZRExecuteAktiv
 FROM tblAnwenderZugriffsrechte z LEFT JOIN tblAnwenderZRNamen n ON n.ZRKennung = z.ZRKennung
 WHERE z.AnwenderdetailsIdent = p_AnwenderIdent AND IFNULL(z.DelFlag, 0) = 0 ORDER BY n.SRF, z.ZRKennung$$

-- Bereich 'A': the settings of one user; 'S': the system settings
CREATE PROCEDURE usp_SelectSettings(p_AnwenderIdent SMALLINT, p_Bereich CHAR(1))
SELECT SettingsIdent, Name, AnwenderIdent, Typ, Bereich, DefaultWert, Wert, Sperre, Aktiv, Bemerkung FROM tblSettings
 WHERE Bereich = p_Bereich AND (p_Bereich = 'S' OR AnwenderIdent = p_AnwenderIdent) ORDER BY Name$$

CREATE PROCEDURE usp_IdentityNewSettings(p_Name VARCHAR(70), p_AnwenderIdent SMALLINT, p_Typ VARCHAR(10), p_Bereich CHAR(1),
  p_Wert LONGTEXT, p_Aktiv TINYINT(1))
INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv)
SELECT p_Name, p_AnwenderIdent, p_Typ, p_Bereich, p_Wert, 0, p_Aktiv FROM DUAL
 WHERE NOT EXISTS (SELECT 1 FROM tblSettings WHERE Name = p_Name AND AnwenderIdent = p_AnwenderIdent AND Bereich = p_Bereich)$$

-- The user's own setting first, else the system setting of that name
CREATE PROCEDURE usp_SearchSetting(p_Name VARCHAR(70), p_AnwenderIdent SMALLINT, OUT p_Typ VARCHAR(10), OUT p_Bereich CHAR(1),
  OUT p_DefaultWert LONGTEXT, OUT p_Wert LONGTEXT, OUT p_Sperre TINYINT(1), OUT p_Aktiv TINYINT(1), OUT p_Bemerkung LONGTEXT)
SELECT Typ, Bereich, DefaultWert, Wert, Sperre, Aktiv, Bemerkung INTO p_Typ, p_Bereich, p_DefaultWert, p_Wert, p_Sperre, p_Aktiv, p_Bemerkung
  FROM tblSettings WHERE Name = p_Name AND (Bereich = 'S' OR AnwenderIdent = p_AnwenderIdent)
 ORDER BY Bereich = 'S', SettingsIdent LIMIT 1$$

-- Choice lists of modDB.subCrossRefAdressen ---------------------------------------------------------------------------
-- The ...Option lists leave out locked rows (Sperre); the ...APPOption lists (contact persons) those locked for them (SperreAPP).
-- They start with the empty choice, ident 0 (SRF 0, 30_adressen.sql), and put rows without SRF last.
CREATE PROCEDURE usp_SelectAdressartenOption()
SELECT AdressartIdent, Adressart, AdressartKurzbezeichnung, AdressenSperre, LieferantenSperre, SRF FROM tblAdressArten
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY IFNULL(SRF, 256), Adressart$$

CREATE PROCEDURE usp_SelectAdressgruppenOption()
SELECT AdressgruppenIdent, AdressgruppenBezeichnung, AdressgruppenKurzbezeichnung, LieferantenSperre, SRF FROM tblAdressGruppen
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY IFNULL(SRF, 256), AdressgruppenBezeichnung$$

CREATE PROCEDURE usp_SelectAdressstatusOption()
SELECT AdressstatusIdent, Adressstatus, Status FROM tblAdressstatus ORDER BY AdressstatusIdent$$

CREATE PROCEDURE usp_SelectAnredenOption(p_APP TINYINT(1))
SELECT AnredeIdent, Anrede, AnredeKurzbezeichnung, Privatanrede, StdBriefanredeIdent, StdBriefgrussIdent, SRF FROM tblAnreden
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(IF(p_APP, SperreAPP, Sperre), 0) = 0 ORDER BY IFNULL(SRF, 256), Anrede$$
CREATE PROCEDURE usp_SelectAnredenAPPOption() CALL usp_SelectAnredenOption(1)$$

CREATE PROCEDURE usp_SelectBriefanredenOption(p_APP TINYINT(1))
SELECT BriefanredeIdent, Briefanrede, BriefanredeKurzbezeichnung, SRF FROM tblBriefanreden
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(IF(p_APP, SperreAPP, Sperre), 0) = 0 ORDER BY IFNULL(SRF, 256), Briefanrede$$
CREATE PROCEDURE usp_SelectBriefanredenAPPOption() CALL usp_SelectBriefanredenOption(1)$$

CREATE PROCEDURE usp_SelectBriefgruesseOption(p_APP TINYINT(1))
SELECT BriefgrussIdent, Briefgruss, BriefgrussKurzbezeichnung, SRF FROM tblBriefgruesse
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(IF(p_APP, SperreAPP, Sperre), 0) = 0 ORDER BY IFNULL(SRF, 256), Briefgruss$$
CREATE PROCEDURE usp_SelectBriefgruesseAPPOption() CALL usp_SelectBriefgruesseOption(1)$$

CREATE PROCEDURE usp_SelectTitelOption(p_APP TINYINT(1))
SELECT TitelIdent, Titel, SRF FROM tblTitel WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(IF(p_APP, SperreAPP, Sperre), 0) = 0 ORDER BY IFNULL(SRF, 256), Titel$$
CREATE PROCEDURE usp_SelectTitelAPPOption() CALL usp_SelectTitelOption(1)$$

CREATE PROCEDURE usp_SelectBerufsbezeichnungenOption()
SELECT BerufsbezeichnungsIdent, Berufsbezeichnung, SRF FROM tblBerufsbezeichnungen
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY IFNULL(SRF, 256), Berufsbezeichnung$$

CREATE PROCEDURE usp_SelectLaenderOption()
SELECT LandIdent, Land, LandKurzbezeichnung, SRF FROM tblLaender WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY IFNULL(SRF, 256), Land$$

-- Places: Orte and Postleitzahlen hold the street places, PFPostleitzahlen the post-box places (Postfach = 1), each after place 0
CREATE PROCEDURE usp_SelectOrteOption()
SELECT o.OrtIdent, o.Postleitzahl, o.Ort, IF(o.OrtIdent = 0, o.Ort, CONCAT(o.Ort, ' (', o.Postleitzahl, ')')) AS LongOrt, o.SRF_Ort AS SRF_1,
  o.LandIdent, l.Land, l.LandKurzbezeichnung
 FROM tblOrte o LEFT JOIN tblLaender l ON l.LandIdent = o.LandIdent
 WHERE IFNULL(o.DelFlag, 0) = 0 AND IFNULL(o.Sperre, 0) = 0 AND IFNULL(o.Postfach, 0) = 0 ORDER BY IFNULL(o.SRF_Ort, 256), o.Ort$$

CREATE PROCEDURE usp_SelectOrte_PlzOption()
SELECT OrtIdent, Postleitzahl, Ort, IF(OrtIdent = 0, Ort, CONCAT(Postleitzahl, ' ', Ort)) AS LongPlz, SRF_Postleitzahl AS SRF FROM tblOrte
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 AND IFNULL(Postfach, 0) = 0 ORDER BY IFNULL(SRF_Postleitzahl, 256), Postleitzahl$$

CREATE PROCEDURE usp_SelectOrte_PFPlzOption()
SELECT OrtIdent, Postleitzahl, Ort, IF(OrtIdent = 0, Ort, CONCAT(Postleitzahl, ' ', Ort)) AS LongPlz, SRF_Postleitzahl AS SRF FROM tblOrte
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 AND (Postfach = 1 OR OrtIdent = 0) ORDER BY IFNULL(SRF_Postleitzahl, 256), Postleitzahl$$

CREATE PROCEDURE usp_SelectBankenOption()
SELECT Bankleitzahl, Bankkurzname FROM tblBanken ORDER BY Bankleitzahl$$

CREATE PROCEDURE usp_SelectAdressenOption()
SELECT AdressenIdent, AdressenNummer, Adresse, Adresse2, Matchcode FROM tblAdressen WHERE IFNULL(DelFlag, 0) = 0 ORDER BY Adresse, Adresse2$$

-- FENBETO bars of one main group (1 Adressen, 2 Artikel, 3 Lieferanten), after the empty choice (ident 0, 40_artikel.sql)
CREATE PROCEDURE usp_SelectFENBETOOptionGruppe(p_Gruppe TINYINT UNSIGNED)
SELECT FENBETOIdent, Bezeichnung, FENBETONummer, GlobalFENBETO, SRF FROM tblFENBETO
 WHERE (HauptGruppenIdent = p_Gruppe OR FENBETOIdent = 0) AND IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0
 ORDER BY FENBETOIdent > 0, SRF, Bezeichnung$$
CREATE PROCEDURE usp_SelectFENBETOAdressenOption() CALL usp_SelectFENBETOOptionGruppe(1)$$
CREATE PROCEDURE usp_SelectFENBETOArtikelOption() CALL usp_SelectFENBETOOptionGruppe(2)$$
CREATE PROCEDURE usp_SelectFENBETOLieferantenOption() CALL usp_SelectFENBETOOptionGruppe(3)$$

CREATE PROCEDURE usp_SelectZustellungsvermerkeOption()
SELECT ZustellungsvermerkIdent, Zustellungsvermerk, Gruppe, SperreDokument, SperreMahnung, SperreBericht, SperreKorrespondenz, SperreVersand, SRF
  FROM tblZustellungsvermerke WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY Gruppe, SRF, Zustellungsvermerk$$

-- Choice lists of modDB.subCrossRefArtikel ----------------------------------------------------------------------------
CREATE PROCEDURE usp_SelectArtikelstatusOption()
SELECT ArtikelstatusIdent, Artikelstatus, Status FROM tblArtikelstatus ORDER BY ArtikelstatusIdent$$

CREATE PROCEDURE usp_SelectWarenGruppenOption()
SELECT WarenGruppenIdent, WarenGruppe, WarengrpRabatt, WarengrpRabattVon, WarengrpRabattBis, WarengrpRabattBasis, WarengrpRabattVerfahren,
  WarengrpRabattArt, SRF FROM tblWarenGruppen WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY IFNULL(SRF, 256), WarenGruppe$$

-- Units, all or of one MeGruppe, after unit 0 (none chosen); Faktor converts a quantity into the base unit. MeBezeichnung must stay the third column
-- (frmArtikelSng reads MeAlleLBox by index).
CREATE PROCEDURE usp_SelectMeOptionGruppe(p_Gruppe VARCHAR(15))
SELECT MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, SRFGruppe, MeBezeichnungKurz AS ME,
  CAST(BasisfaktorWert * POWER(10, IFNULL(BasisfaktorPotenz, 0)) AS DOUBLE) AS Faktor, BasisfaktorWert, BasisfaktorPotenz, BasisMeIdent, SRF
 FROM tblMe WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 AND (p_Gruppe IS NULL OR MeGruppe = p_Gruppe OR MeIdent = 0)
 ORDER BY MeIdent > 0, SRFGruppe, SRF, MeBezeichnung$$
CREATE PROCEDURE usp_SelectMeAlleOption() CALL usp_SelectMeOptionGruppe(NULL)$$
-- The units that the card's tier list offers: not the empty choice (ident 0)
CREATE PROCEDURE usp_SelectMeAlleLBox()
SELECT MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, SRFGruppe, SRF FROM tblMe
 WHERE MeIdent > 0 AND IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY SRFGruppe, SRF, MeBezeichnung$$
CREATE PROCEDURE usp_SelectMeEKOption() CALL usp_SelectMeOptionGruppe(NULL)$$
CREATE PROCEDURE usp_SelectMeVKOption() CALL usp_SelectMeOptionGruppe(NULL)$$
CREATE PROCEDURE usp_SelectMeLagerOption() CALL usp_SelectMeOptionGruppe(NULL)$$
CREATE PROCEDURE usp_SelectMeFlaecheOption() CALL usp_SelectMeOptionGruppe('Fläche')$$
CREATE PROCEDURE usp_SelectMeGewichtOption() CALL usp_SelectMeOptionGruppe('Gewicht')$$
CREATE PROCEDURE usp_SelectMeVolumenOption() CALL usp_SelectMeOptionGruppe('Volumen')$$

-- frmMe edits this list through SqlCommandBuilder: tblMe columns only
CREATE PROCEDURE usp_SelectMeKomplex()
SELECT MeIdent, DelFlag, MeBezeichnungKurz, MeBezeichnung, MeGruppe, SRFGruppe, BasisMe, BasisfaktorWert, BasisfaktorPotenz, BasisMeIdent, SRF, Sperre
  FROM tblMe WHERE IFNULL(DelFlag, 0) = 0 AND MeIdent <> 0 ORDER BY SRFGruppe, SRF, MeBezeichnung$$

-- The rate of each VAT number valid today, and all rates with their periods
CREATE PROCEDURE usp_SelectUmsatzsteuerOption()
SELECT UmsatzsteuerIdent, UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis FROM tblUmsatzsteuer
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 AND NOW() BETWEEN IFNULL(UmsatzsteuerVon, NOW()) AND IFNULL(UmsatzsteuerBis, NOW())
 ORDER BY UmsatzsteuerNummer$$

CREATE PROCEDURE usp_SelectUmsatzsteuerAlle()
SELECT UmsatzsteuerIdent, UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis FROM tblUmsatzsteuer
 WHERE IFNULL(DelFlag, 0) = 0 ORDER BY UmsatzsteuerNummer, UmsatzsteuerVon$$

CREATE PROCEDURE usp_SelectArtikelOption()
SELECT ArtikelIdent, Artikelnummer AS ArtikelNummer, Artikelbezeichnung1 AS ArtikelBezeichnung1, Artikelbezeichnung2 AS ArtikelBezeichnung2,
  Matchcode FROM tblArtikel WHERE IFNULL(DelFlag, 0) = 0 ORDER BY Artikelnummer$$

CREATE PROCEDURE usp_SelectRabattVerfahrenOption()
SELECT RabattVerfahrenIdent, RabattVerfahren, RabattVerfahrenKK, SRF FROM tblRabattVerfahren ORDER BY SRF, RabattVerfahrenIdent$$

CREATE PROCEDURE usp_SelectPEGruppenOption()
SELECT PEGruppenIdent, PEGruppe, PEGruppenKK, SRF FROM tblPEGruppen ORDER BY SRF, PEGruppenIdent$$

CREATE PROCEDURE usp_SelectSkontoAbrundenOption()
SELECT AbrundenIdent, AbrundenText FROM tblSkontoAbrunden ORDER BY AbrundenIdent$$

-- Choice lists of modDB.subCrossRefZusatz -----------------------------------------------------------------------------
-- Articles and customers after the "none" choice (ident 0) that the customer price forms start with
CREATE PROCEDURE usp_SelectNotizenOptionArtikel()
SELECT ArtikelIdent, Artikel FROM (SELECT 0 AS ArtikelIdent, '---' AS Artikel, '' AS s1, '' AS s2 UNION ALL
  SELECT ArtikelIdent, NULLIF(CONCAT_WS(' / ', CONCAT_WS(' ', Artikelbezeichnung1, Artikelbezeichnung2), Artikelnummer), ''),
   Artikelbezeichnung1, Artikelbezeichnung2 FROM tblArtikel WHERE IFNULL(DelFlag, 0) = 0) x ORDER BY ArtikelIdent > 0, s1, s2$$

CREATE PROCEDURE usp_SelectNotizenOptionAdressen()
SELECT AdressenIdent, Adresse FROM (SELECT 0 AS AdressenIdent, '---' AS Adresse, '' AS s1, '' AS s2 UNION ALL
  SELECT AdressenIdent, NULLIF(CONCAT_WS(' / ', CONCAT_WS(' ', Adresse, Adresse2), AdressenNummer), ''), Adresse, Adresse2
   FROM tblAdressen WHERE IFNULL(DelFlag, 0) = 0) x ORDER BY AdressenIdent > 0, s1, s2$$

CREATE PROCEDURE usp_SelectNotizenOptionLieferanten()
SELECT LieferantenIdent, NULLIF(CONCAT_WS(' / ', CONCAT_WS(' ', Adresse, Adresse2), LieferantenNummer), '') AS Lieferant
  FROM tblLieferanten WHERE IFNULL(DelFlag, 0) = 0 ORDER BY Adresse, Adresse2$$

CREATE PROCEDURE usp_SelectRabattArtenOption()
SELECT RabattartIdent, Rabattart, SRF FROM tblRabattArten ORDER BY SRF, RabattartIdent$$

CREATE PROCEDURE usp_SelectRabattBasenOption()
SELECT RabattBasisIdent, RabattBasis, SRF FROM tblRabattBasen ORDER BY SRF, RabattBasisIdent$$

CREATE PROCEDURE usp_SelectSkontosOption()
SELECT SkontoIdent, SkontoBezeichnung, SkontoSatz1, SkontoZeitraum1, SkontoSatz2, SkontoZeitraum2, SkontoSatz3, SkontoZeitraum3, SkontoSatz4,
  SkontoZeitraum4, ZahlungsZiel, SumRndKenner, MaskenText, RechnungsText, AngebotsText, SkontoZusatz, SRF FROM tblSkontos
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY IFNULL(SRF, 256), SkontoIdent$$

CREATE PROCEDURE usp_SelectBuchungsStatusOption()
SELECT BuchungsstatusIdent, BuchungsStatus, SRF FROM tblBuchungsStatus ORDER BY BuchungsstatusIdent$$

CREATE PROCEDURE usp_SelectBuchungsArtenOption()
SELECT BuchungsartIdent, BuchungsArt, BuchungsArtKB, SRF FROM tblBuchungsArten WHERE IFNULL(Sperre, 0) = 0 ORDER BY BuchungsartIdent$$

CREATE PROCEDURE usp_SelectPreisbasenOption()
SELECT PreisbasisIdent, PreisBasis, SRF FROM tblPreisBasen ORDER BY PreisbasisIdent$$

CREATE PROCEDURE usp_SelectFENBETOHauptgruppenOption()
SELECT FENBETOHauptgruppenIdent, Hauptgruppe, SRF FROM tblFENBETOHauptgruppen ORDER BY FENBETOHauptgruppenIdent$$

CREATE PROCEDURE usp_SelectAusrichtungenOption()
SELECT AusrichtungsIdent, Ausrichtung FROM tblAusrichtungen ORDER BY AusrichtungsIdent$$

CREATE PROCEDURE usp_SelectFENBETOBoxtypenOption()
SELECT FENBETOBoxTypenIdent, BoxTyp FROM tblFENBETOBoxTypen ORDER BY FENBETOBoxTypenIdent$$

CREATE PROCEDURE usp_SelectJournalTexteOption()
SELECT JNBuchungstextIdent, JNBuchungsText, JNBuchungsEingangsText, SRF FROM tblJournalTexte
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY SRF, JNBuchungsText$$

CREATE PROCEDURE usp_SelectMahntexteOption()
SELECT MahntextIdent, Mahnbeschreibung, CONCAT(Mahnbeschreibung, ' (Stufe ', Mahnstufe, ')') AS MahnbeschreibungPlusStufe, Mahnstufe,
  Mahntitel, MahntitelKB, MahnObertext, MahnUntertext, Journalausgabe, Favorit, Mahnkosten, TageNeueStufe, VersendungsformIdent,
  SendungsartIdent, VorausverfuegungsIdent, SRF FROM tblMahntexte
 WHERE IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0 ORDER BY Mahnstufe, Favorit DESC, Mahnbeschreibung$$

CREATE PROCEDURE usp_SelectWVBasenOption()
SELECT WVBasisIdent, WVBasis FROM tblWVBasen ORDER BY WVBasisIdent$$

CREATE PROCEDURE usp_SelectWVPrioOption()
SELECT WVPrioIdent, WVPrio FROM tblWVPrio ORDER BY WVPrioIdent$$

-- Overviews of the main window (modDB.subDatenPool, filled with MissingSchemaAction.AddWithKey). The program adds rows of
-- its own to these tables, so every column but the key is nullable.
-- Texts of the article overview: today's standard prices, and the shown features of the article's feature bar
CREATE FUNCTION udf_FormatPreiseDC(p_ArtikelIdent INT) RETURNS LONGTEXT READS SQL DATA
RETURN (SELECT GROUP_CONCAT(CONCAT(FORMAT(p.VKPreisNetto, 2, 'de_DE'), ' / ', IFNULL(m.MeBezeichnungKurz, '')) ORDER BY p.MEIdent SEPARATOR '; ')
  FROM tblArtikelPreiseStd p LEFT JOIN tblMe m ON m.MeIdent = p.MEIdent
 WHERE p.ArtikelIdent = p_ArtikelIdent AND IFNULL(p.DelFlag, 0) = 0 AND IFNULL(p.Sperre, 0) = 0
   AND IFNULL(p.GueltigVon, NOW()) <= NOW() AND (IFNULL(p.GueltigBis, NOW()) >= NOW() OR p.GueltigBis = CURDATE()))$$

CREATE FUNCTION udf_FormatSMLDC(p_ArtikelIdent INT, p_FENBETOIdent SMALLINT) RETURNS LONGTEXT READS SQL DATA
RETURN (SELECT GROUP_CONCAT(CONCAT_WS(' ', CONCAT(m.LabelText, ':'), d.Wert, d.WertMe) ORDER BY m.SRF, m.FENBETOMerkmalNummer SEPARATOR '; ')
  FROM tblFENBETOData d JOIN tblFENBETOMeta m ON m.FENBETOMerkmalIdent = d.FENBETOMerkmalIdent
 WHERE d.FENBETODataIdent = p_ArtikelIdent AND d.DatenQuelle = 2 AND d.FENBETOIdent = p_FENBETOIdent AND IFNULL(d.DelFlag, 0) = 0
   AND IFNULL(m.DelFlag, 0) = 0 AND m.AnzeigeDCSML = 1 AND IFNULL(d.Wert, '') <> '')$$

CREATE PROCEDURE usp_UDF_FormatPreiseDC(p_ArtikelIdent INT, OUT p_PreisText LONGTEXT)
SET p_PreisText = udf_FormatPreiseDC(p_ArtikelIdent)$$

CREATE PROCEDURE usp_UDF_FormatSMLDC(p_ArtikelIdent INT, p_FENBETOIdent SMALLINT, OUT p_MerkmalText LONGTEXT)
SET p_MerkmalText = udf_FormatSMLDC(p_ArtikelIdent, p_FENBETOIdent)$$

CREATE PROCEDURE usp_SelectAdressenDC()
SELECT a.AdressenIdent, a.AdressenNummer, a.Adresse, a.Adresse2, NULLIF(CONCAT_WS(' ', a.Adresse, a.Adresse2), '') AS FullName, a.Matchcode,
  o.Postleitzahl, o.Ort, a.Strasse, a.Telefon, a.Fax, a.SoundexID, s.Adressstatus AS Status, a.DelFlag
 FROM tblAdressen a LEFT JOIN tblOrte o ON o.OrtIdent = a.OrtIdent LEFT JOIN tblAdressstatus s ON s.AdressstatusIdent = a.AdressstatusIdent
 WHERE IFNULL(a.DelFlag, 0) = 0 ORDER BY a.Adresse, a.Adresse2$$

-- The same columns, for the pick list pool
CREATE PROCEDURE usp_SelectAdressenSMMulti() CALL usp_SelectAdressenDC()$$

CREATE PROCEDURE usp_SelectLieferantenDC()
SELECT a.LieferantenIdent, a.LieferantenNummer, a.AdressenKurzkennung, a.Adresse, a.Adresse2,
  NULLIF(CONCAT_WS(' ', a.Adresse, a.Adresse2), '') AS FullName, a.Matchcode, o.Postleitzahl, o.Ort, a.Strasse, a.Telefon, a.Fax, a.SoundexID,
  s.Adressstatus AS Status, a.DelFlag
 FROM tblLieferanten a LEFT JOIN tblOrte o ON o.OrtIdent = a.OrtIdent LEFT JOIN tblAdressstatus s ON s.AdressstatusIdent = a.AdressstatusIdent
 WHERE IFNULL(a.DelFlag, 0) = 0 ORDER BY a.Adresse, a.Adresse2$$

CREATE PROCEDURE usp_SelectArtikelDC()
SELECT a.ArtikelIdent, a.Artikelnummer, a.Artikelbezeichnung1, a.Artikelbezeichnung2,
  w.WarenGruppe AS Warengruppe, a.Matchcode, a.Serienbezeichnung, udf_FormatSMLDC(a.ArtikelIdent, a.FENBETOIdent) AS MerkmalText,
  udf_FormatPreiseDC(a.ArtikelIdent) AS PreisText, a.SoundexID, s.Artikelstatus AS Status, a.FENBETOIdent, a.DelFlag
 FROM tblArtikel a LEFT JOIN tblWarenGruppen w ON w.WarenGruppenIdent = a.WarenGruppenIdent
  LEFT JOIN tblArtikelstatus s ON s.ArtikelstatusIdent = a.ArtikelstatusIdent
 WHERE IFNULL(a.DelFlag, 0) = 0 ORDER BY a.Artikelnummer$$

-- Gruppe: 'Kunde' or 'Lieferant'; Nummer: the number of the customer or supplier
CREATE PROCEDURE usp_SelectAlternativAdressenDC()
SELECT x.AlternativAdressenIdent, x.AdressenIdent, x.LieferantenIdent, IFNULL(a.AdressenNummer, l.LieferantenNummer) AS Nummer,
  CASE WHEN x.AdressenIdent > 0 THEN 'Kunde' WHEN x.LieferantenIdent > 0 THEN 'Lieferant' END AS Gruppe, x.LfdNummer, x.Adresse, x.Adresse2,
  x.Strasse, o.Postleitzahl, o.Ort, x.AdressartIdent, t.Adressart, x.ProjektNr, x.SoundexID
 FROM tblAlternativAdressen x LEFT JOIN tblAdressen a ON a.AdressenIdent = x.AdressenIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = x.LieferantenIdent LEFT JOIN tblOrte o ON o.OrtIdent = x.OrtIdent
  LEFT JOIN tblAdressArten t ON t.AdressartIdent = x.AdressartIdent
 WHERE IFNULL(x.DelFlag, 0) = 0 AND IFNULL(x.DelFlagLieferantenIdent, 0) = 0 ORDER BY x.AdressenIdent, x.LieferantenIdent, x.LfdNummer$$

CREATE PROCEDURE usp_SelectAnsprechpartnerDC()
SELECT x.AnsprechpartnerIdent, x.AdressenIdent, x.LieferantenIdent, IFNULL(a.AdressenNummer, l.LieferantenNummer) AS Nummer,
  CASE WHEN x.AdressenIdent > 0 THEN 'Kunde' WHEN x.LieferantenIdent > 0 THEN 'Lieferant' END AS Gruppe, t.Titel, x.Nachname, x.Vorname,
  x.Telefon, x.MobilTelefon, x.FAX, x.eMailAdresse, x.Geburtstag, x.SoundexID
 FROM tblAnsprechpartner x LEFT JOIN tblAdressen a ON a.AdressenIdent = x.AdressenIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = x.LieferantenIdent LEFT JOIN tblTitel t ON t.TitelIdent = x.TitelIdent
 WHERE IFNULL(x.DelFlag, 0) = 0 AND IFNULL(x.DelFlagLieferantenIdent, 0) = 0 ORDER BY x.Nachname, x.Vorname$$

CREATE PROCEDURE usp_SelectNotizenDC()
SELECT n.NotizenIdent, n.AdressenIdent, n.ArtikelIdent, n.LieferantenIdent, a.AdressenNummer, r.Artikelnummer AS ArtikelNummer, l.LieferantenNummer,
  CASE WHEN n.AdressenIdent > 0 THEN 'Kunde' WHEN n.ArtikelIdent > 0 THEN 'Artikel' WHEN n.LieferantenIdent > 0 THEN 'Lieferant'
   WHEN IFNULL(n.AdressenIdent, 0) + IFNULL(n.ArtikelIdent, 0) + IFNULL(n.LieferantenIdent, 0) = 0 THEN 'Global' END AS Gruppe,
  n.Kurznotiz AS KurzNotiz, n.DatenAnlageAm, n.DatenAnpassungAm
 FROM tblNotizen n LEFT JOIN tblAdressen a ON a.AdressenIdent = n.AdressenIdent LEFT JOIN tblArtikel r ON r.ArtikelIdent = n.ArtikelIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = n.LieferantenIdent
 WHERE IFNULL(n.DelFlag, 0) = 0 AND IFNULL(n.DelFlagAdressenIdent, 0) = 0 AND IFNULL(n.DelFlagArtikelIdent, 0) = 0
   AND IFNULL(n.DelFlagLieferantenIdent, 0) = 0 ORDER BY n.NotizenIdent$$

-- Documents of one kind; the address is the alternative address if one is set, else the customer (supplier for 6 Bestellung).
-- Gruppe: 'Alternativ' or 'Stamm'.
CREATE PROCEDURE usp_SelectBuchungenDCArt(p_Art TINYINT UNSIGNED)
SELECT b.BuchungsIdent, b.BuchungsNummer, b.MatchCode, b.BuchungsDatum, b.BuchungsArtIdent AS BuchungsartIdent, b.BuchungsstatusIdent,
  s.BuchungsStatus, CASE WHEN b.AlternativadressenIdent > 0 THEN 'Alternativ' WHEN b.AdressenIdent > 0 THEN 'Stamm' END AS Gruppe,
  b.AdressenIdent, b.AlternativadressenIdent, COALESCE(x.Adresse, l.Adresse, a.Adresse) AS Adresse,
  COALESCE(x.Adresse2, l.Adresse2, a.Adresse2) AS Adresse2, COALESCE(x.Strasse, l.Strasse, a.Strasse) AS Strasse, o.Postleitzahl AS Plz, o.Ort,
  b.GesamtUmsatz, b.DelFlag
 FROM tblBuchungen b LEFT JOIN tblAlternativAdressen x ON x.AlternativAdressenIdent = b.AlternativadressenIdent
  LEFT JOIN tblAdressen a ON p_Art <> 6 AND a.AdressenIdent = b.AdressenIdent
  LEFT JOIN tblLieferanten l ON p_Art = 6 AND l.LieferantenIdent = b.AdressenIdent
  LEFT JOIN tblOrte o ON o.OrtIdent = COALESCE(x.OrtIdent, l.OrtIdent, a.OrtIdent)
  LEFT JOIN tblBuchungsStatus s ON s.BuchungsstatusIdent = b.BuchungsstatusIdent
 WHERE b.BuchungsArtIdent = p_Art AND IFNULL(b.DelFlag, 0) = 0 ORDER BY b.BuchungsNummer$$
CREATE PROCEDURE usp_SelectBuchungen_RechnungDC() CALL usp_SelectBuchungenDCArt(2)$$
CREATE PROCEDURE usp_SelectBuchungen_LieferscheinDC() CALL usp_SelectBuchungenDCArt(3)$$
CREATE PROCEDURE usp_SelectBuchungen_GutschriftDC() CALL usp_SelectBuchungenDCArt(4)$$
CREATE PROCEDURE usp_SelectBuchungen_BestellungDC() CALL usp_SelectBuchungenDCArt(6)$$
CREATE PROCEDURE usp_SelectBuchungen_AngebotDC() CALL usp_SelectBuchungenDCArt(8)$$
CREATE PROCEDURE usp_SelectBuchungen_AuftBestDC() CALL usp_SelectBuchungenDCArt(10)$$

-- Open invoices: Soll and Haben from the journal; before the first journal entry the whole invoice is open.
-- SkontoDatum/SkontoBetrag: the first cash-discount step of the invoice's payment terms; SkontoBetrag only until SkontoDatum
-- (frmOffenePostenSng books the invoice entry at SkontoBetrag when it is set, else at GesamtUmsatz).
CREATE PROCEDURE usp_SelectOffenePostenDC()
SELECT b.BuchungsIdent, b.BuchungsNummer, b.BuchungsDatum, b.MatchCode, b.BuchungsstatusIdent, s.BuchungsStatus, b.AdressenIdent,
  a.AdressenNummer AS Adressennummer, a.Adresse, k.SkontoBezeichnung AS SkontoText,
  CASE WHEN k.SkontoZeitraum1 > 0 THEN b.BuchungsDatum + INTERVAL k.SkontoZeitraum1 DAY END AS SkontoDatum,
  CASE WHEN k.SkontoSatz1 > 0 AND CURDATE() <= b.BuchungsDatum + INTERVAL IFNULL(k.SkontoZeitraum1, 0) DAY
   THEN ROUND(b.GesamtUmsatz * (100 - k.SkontoSatz1) / 100, 2) END AS SkontoBetrag,
  j.Soll, j.Haben, IFNULL(j.Soll, b.GesamtUmsatz) - IFNULL(j.Haben, 0) AS OffenerBetrag, b.GesamtUmsatz
 FROM tblBuchungen b
  LEFT JOIN (SELECT BuchungsIdent, SUM(Soll) AS Soll, SUM(Haben) AS Haben FROM tblJournal WHERE IFNULL(DelFlag, 0) = 0 GROUP BY BuchungsIdent) j
   ON j.BuchungsIdent = b.BuchungsIdent
  LEFT JOIN tblAdressen a ON a.AdressenIdent = b.AdressenIdent LEFT JOIN tblSkontos k ON k.SkontoIdent = b.SkontoIdent
  LEFT JOIN tblBuchungsStatus s ON s.BuchungsstatusIdent = b.BuchungsstatusIdent
 WHERE b.BuchungsArtIdent = 2 AND IFNULL(b.DelFlag, 0) = 0 AND IFNULL(j.Soll, b.GesamtUmsatz) - IFNULL(j.Haben, 0) <> 0
 ORDER BY b.BuchungsNummer$$

-- Stock positions; LagerIdent must stay the first column (modDB makes it the key)
CREATE PROCEDURE usp_SelectLagerDC()
SELECT g.LagerIdent, g.ArtikelvariantenIdent, g.ArtikelIdent, a.Artikelnummer AS ArtikelNummer, a.Artikelbezeichnung1, a.Artikelbezeichnung2,
  v.QualID1, g.QualID2, g.LID1, g.LID2, g.LID3, g.LID4, g.LID5, g.LagerBestand, m.MeBezeichnungKurz AS ME, g.Sperre,
  l.AdressenKurzkennung AS AdressenKurzKennung, a.SoundexID, v.LieferantenIdent
 FROM tblLager g LEFT JOIN tblArtikel a ON a.ArtikelIdent = g.ArtikelIdent
  LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = g.ArtikelvariantenIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = v.LieferantenIdent LEFT JOIN tblMe m ON m.MeIdent = g.LagerMeIdent
 WHERE IFNULL(g.DelFlag, 0) = 0 AND IFNULL(a.DelFlag, 0) = 0 ORDER BY g.ArtikelIdent, g.LagerIdent$$

-- One row: names and switches of the stock levels (system settings StrgLagerLID1Name ... StrgLagerQualID2Aktiv)
CREATE PROCEDURE usp_SelectLagerStrgDC()
SELECT IFNULL(MAX(CASE WHEN Name = 'StrgLagerLID1Name' THEN Wert END), 'LID1') AS LID1Name,
  IFNULL(MAX(CASE WHEN Name = 'StrgLagerLID2Name' THEN Wert END), 'LID2') AS LID2Name,
  IFNULL(MAX(CASE WHEN Name = 'StrgLagerLID3Name' THEN Wert END), 'LID3') AS LID3Name,
  IFNULL(MAX(CASE WHEN Name = 'StrgLagerLID4Name' THEN Wert END), 'LID4') AS LID4Name,
  IFNULL(MAX(CASE WHEN Name = 'StrgLagerLID5Name' THEN Wert END), 'LID5') AS LID5Name,
  IFNULL(MAX(Name = 'StrgLagerLID1Aktiv' AND Wert = 'True'), 0) AS LID1Aktiv, IFNULL(MAX(Name = 'StrgLagerLID2Aktiv' AND Wert = 'True'), 0) AS LID2Aktiv,
  IFNULL(MAX(Name = 'StrgLagerLID3Aktiv' AND Wert = 'True'), 0) AS LID3Aktiv, IFNULL(MAX(Name = 'StrgLagerLID4Aktiv' AND Wert = 'True'), 0) AS LID4Aktiv,
  IFNULL(MAX(Name = 'StrgLagerLID5Aktiv' AND Wert = 'True'), 0) AS LID5Aktiv,
  IFNULL(MAX(CASE WHEN Name = 'StrgLagerQualID1Name' THEN Wert END), 'QualID1') AS StrgLagerQualID1Name,
  IFNULL(MAX(CASE WHEN Name = 'StrgLagerQualID2Name' THEN Wert END), 'QualID2') AS StrgLagerQualID2Name,
  IFNULL(MAX(Name = 'StrgLagerQualID1Aktiv' AND Wert = 'True'), 0) AS StrgLagerQualID1Aktiv,
  IFNULL(MAX(Name = 'StrgLagerQualID2Aktiv' AND Wert = 'True'), 0) AS StrgLagerQualID2Aktiv
 FROM tblSettings WHERE Bereich = 'S'$$

-- Open amount of an invoice: the journal balance, the invoice amount before the first entry, 0 once it is deleted
CREATE FUNCTION udf_OffenerBetrag(p_BuchungsIdent INT) RETURNS DECIMAL(19,4) READS SQL DATA
RETURN (SELECT IF(IFNULL(b.DelFlag, 0) = 1, 0, IFNULL((SELECT SUM(IFNULL(j.Soll, 0) - IFNULL(j.Haben, 0)) FROM tblJournal j
   WHERE j.BuchungsIdent = b.BuchungsIdent AND IFNULL(j.DelFlag, 0) = 0), b.GesamtUmsatz))
  FROM tblBuchungen b WHERE b.BuchungsIdent = p_BuchungsIdent)$$

-- Dunning processes. First the proposals (MPAktiv 0, level 0) are brought up to date: one for each invoice that is open past
-- its payment term (ZahlungsZiel) and never had a process, unless the customer's Mahnsperre holds today; proposals of
-- invoices no longer open go. MahnStatus: Vorschlag / Aktiv / Abbruch / Bezahlt (nothing open); DoNextLevel (active
-- processes): Mahnstufe erhöhen (TageNeueStufe passed) / Mahnzeit läuft / Erledigt; Cnt_JB: journal entries;
-- OP: open amount (udf_OffenerBetrag); RechBetrag: invoice amount. MPAktiv and MPAbbruch as numbers: the context menu compares
-- CInt of them with 1 (CInt of a bit is -1)
CREATE PROCEDURE usp_SelectMahnungenDC()
BEGIN
  DELETE FROM tblMahnungen WHERE IFNULL(MPAktiv, 0) = 0 AND IFNULL(MPAbbruch, 0) = 0 AND IFNULL(DelFlag, 0) = 0
    AND IFNULL(udf_OffenerBetrag(BuchungsIdent), 0) <= 0;
  INSERT INTO tblMahnungen (DelFlag, BuchungsIdent, AdressenIdent, MahntextIdent, Mahnstufe, MPAktiv, MPAbbruch, DatenAnlageVon)
  SELECT 0, b.BuchungsIdent, b.AdressenIdent, 0, 0, 0, 0, 'System' FROM tblBuchungen b
    LEFT JOIN tblSkontos k ON k.SkontoIdent = b.SkontoIdent LEFT JOIN tblAdressen a ON a.AdressenIdent = b.AdressenIdent
   WHERE b.BuchungsArtIdent = 2 AND IFNULL(b.DelFlag, 0) = 0 AND b.BuchungsDatum + INTERVAL IFNULL(k.ZahlungsZiel, 0) DAY < CURDATE()
     AND NOT (IFNULL(a.Mahnsperre, 0) = 1 AND CURDATE() BETWEEN IFNULL(a.MahnsperreVon, CURDATE()) AND IFNULL(a.MahnsperreBis, CURDATE()))
     AND NOT EXISTS (SELECT 1 FROM tblMahnungen x WHERE x.BuchungsIdent = b.BuchungsIdent) AND udf_OffenerBetrag(b.BuchungsIdent) > 0;
  SELECT m.MahnungIdent, m.BuchungsIdent, b.BuchungsNummer, b.BuchungsDatum, b.BuchungsstatusIdent, s.BuchungsStatus, b.MatchCode, m.AdressenIdent,
    a.AdressenNummer AS Adressennummer, a.Adresse,
    CASE WHEN m.MPAbbruch = 1 THEN 'Abbruch' WHEN udf_OffenerBetrag(m.BuchungsIdent) <= 0 THEN 'Bezahlt' WHEN m.MPAktiv = 1 THEN 'Aktiv'
     ELSE 'Vorschlag' END AS MahnStatus,
    m.MahntextIdent, m.Mahnstufe, m.MahnstufenDatum, CAST(m.MPAktiv AS SIGNED) AS MPAktiv, CAST(m.MPAbbruch AS SIGNED) AS MPAbbruch,
    m.Mahntitel, m.Journalausgabe, m.Mahnkosten, m.TageNeueStufe,
    CASE WHEN m.MPAktiv = 1 AND IFNULL(m.MPAbbruch, 0) = 0 THEN
     CASE WHEN udf_OffenerBetrag(m.BuchungsIdent) <= 0 THEN 'Erledigt'
      WHEN m.MahnstufenDatum + INTERVAL IFNULL(m.TageNeueStufe, 0) DAY <= NOW() THEN 'Mahnstufe erhöhen' ELSE 'Mahnzeit läuft' END END AS DoNextLevel,
    (SELECT COUNT(*) FROM tblJournal j WHERE j.BuchungsIdent = m.BuchungsIdent AND IFNULL(j.DelFlag, 0) = 0) AS Cnt_JB,
    udf_OffenerBetrag(m.BuchungsIdent) AS OP, b.GesamtUmsatz AS RechBetrag
   FROM tblMahnungen m LEFT JOIN tblBuchungen b ON b.BuchungsIdent = m.BuchungsIdent LEFT JOIN tblAdressen a ON a.AdressenIdent = m.AdressenIdent
    LEFT JOIN tblBuchungsStatus s ON s.BuchungsstatusIdent = b.BuchungsstatusIdent
   WHERE IFNULL(m.DelFlag, 0) = 0 ORDER BY m.BuchungsIdent;
END$$

CREATE PROCEDURE usp_SelectArtikelVariantenDC()
SELECT v.ArtikelvariantenIdent, v.ArtikelIdent, v.LieferantenIdent, v.QualID1, l.AdressenKurzkennung AS AdressenKurzKennung, v.ArtNrLieferant,
  v.Favorit, v.Sperre
 FROM tblArtikelVarianten v LEFT JOIN tblLieferanten l ON l.LieferantenIdent = v.LieferantenIdent
 WHERE IFNULL(v.DelFlag, 0) = 0 AND IFNULL(v.DelFlagArtikelIdent, 0) = 0 ORDER BY v.ArtikelIdent, v.QualID1$$

-- Follow-ups; the pick list pool (WiedervorlagenMulti) takes the same rows
CREATE PROCEDURE usp_SelectWiedervorlagenDC()
SELECT w.WiedervorlageIdent, w.VerweisIdent, w.VerweisNummer, w.VerweisbasisIdent, b.WVBasis AS VerweisBasis, w.StammIdent,
  w.Deaktiviert AS Deaktiv, w.Deaktiviert, w.StdAnzeigeDatum, w.Kurzbeschreibung, w.ZielDatum, w.Erledigt, w.ErledigtDatum,
  w.VerantwortlicherIdent, NULLIF(CONCAT_WS(' - ', u.LogInName, NULLIF(CONCAT_WS(' ', u.Nachname, u.Vorname), '')), '') AS LogInNameWithName,
  u.LogInName, p.WVPrio AS Prioritaet, w.Status, w.DatenAnlageAm, w.DatenAnlageVon
 FROM tblWiedervorlagen w LEFT JOIN tblWVBasen b ON b.WVBasisIdent = w.VerweisbasisIdent
  LEFT JOIN tblAnwenderDetails u ON u.AnwenderdetailsIdent = w.VerantwortlicherIdent LEFT JOIN tblWVPrio p ON p.WVPrioIdent = w.PrioIdent
 WHERE IFNULL(w.DelFlag, 0) = 0 ORDER BY w.StdAnzeigeDatum, w.WiedervorlageIdent$$
CREATE PROCEDURE usp_SelectWiedervorlagenSMMulti() CALL usp_SelectWiedervorlagenDC()$$

-- Feature bars for the OutBar: one item per bar, grouped by main group; Anzahl = number of features
CREATE PROCEDURE usp_SelectFENBETOOutBarMulti()
SELECT f.FENBETOIdent, f.FENBETONummer, f.Bezeichnung, f.GlobalFENBETO, IFNULL(f.HauptGruppenIdent, 0) AS HauptgruppenIdent,
  h.Hauptgruppe AS HauptGruppe,
  (SELECT COUNT(*) FROM tblFENBETOMeta m WHERE m.FENBETOIdent = f.FENBETOIdent AND IFNULL(m.DelFlag, 0) = 0) AS Anzahl
 FROM tblFENBETO f LEFT JOIN tblFENBETOHauptgruppen h ON h.FENBETOHauptgruppenIdent = f.HauptGruppenIdent
 WHERE f.FENBETOIdent > 0 AND IFNULL(f.DelFlag, 0) = 0 AND IFNULL(f.Sperre, 0) = 0 ORDER BY f.HauptGruppenIdent, f.SRF, f.Bezeichnung$$

-- Features of a bar shown in its overview (AnzeigeDC); frmDataCenter builds the overview's SQL from these rows
CREATE PROCEDURE usp_SelectFENBETOMetaSQLScript(p_FENBETOIdent SMALLINT)
SELECT FENBETOMerkmalIdent, FENBETOIdent, FENBETOMerkmalNummer, LabelText, IFNULL(LabelAusrichtung, 0) AS LabelAusrichtung, GridLabelText,
  IFNULL(GridLabelAusrichtung, 0) AS GridLabelAusrichtung, IFNULL(WertAusrichtung, 0) AS WertAusrichtung, IFNULL(BoxTypMe, 0) AS BoxTypMe, Hilfe
 FROM tblFENBETOMeta WHERE FENBETOIdent = p_FENBETOIdent AND AnzeigeDC = 1 AND IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0
 ORDER BY SRF, FENBETOMerkmalNummer$$

DELIMITER ;
