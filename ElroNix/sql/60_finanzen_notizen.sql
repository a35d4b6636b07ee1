-- ElroNix database: open items, payment journal and dunning (Finanzen), notes and follow-ups (Referenzen).
-- Run with the mariadb client (DELIMITER). T-SQL @X is p_X; RETURN n is SET @RETURN_VALUE = n (README, The database).
-- DatenAnlageVon of new rows is the database login (the program connects as 'sa' for user 1, else with the user's
-- LogInName): @SUSER_SNAME when the session carries it, else the MariaDB user.
SET NAMES utf8mb4;
DELIMITER $$

-- Journal -----------------------------------------------------------------------------------------------------------
-- The entries of one invoice (frmOffenePostenSng and frmMahnungenSng sum Soll and Haben of these rows), in the columns of their
-- journal grids (a further column would be added to the grid, and the stored column layout would no longer fit it)
CREATE OR REPLACE PROCEDURE usp_SelectJournalMulti(p_BuchungsIdent INT)
SELECT JournalIdent, AdressenIdent, BuchungsIdent, LfdNr, DelFlag, BuchungsDatum, BuchungsText, Soll, Haben
 FROM tblJournal WHERE BuchungsIdent = p_BuchungsIdent AND IFNULL(DelFlag, 0) = 0 ORDER BY LfdNr, JournalIdent$$

-- The invoice of an open item; frmOffenePostenSng writes its status back through SqlCommandBuilder
CREATE OR REPLACE PROCEDURE usp_SelectJournalMulti_OPSng(p_BuchungsIdent INT)
SELECT BuchungsIdent, DelFlag, BuchungsArtIdent, BuchungsNummer, BuchungsDatum, BuchungsstatusIdent, AdressenIdent, GesamtUmsatz
  FROM tblBuchungen WHERE BuchungsIdent = p_BuchungsIdent$$

-- frmJournalSng edits one entry through SqlCommandBuilder
CREATE OR REPLACE PROCEDURE usp_SelectJournalSng(p_JournalIdent INT)
SELECT JournalIdent, DelFlag, AdressenIdent, BuchungsIdent, LfdNr, AutoBuchung, BuchungsDatum, BuchungsText, Soll, Haben, MahnBuchung,
  NichtDrucken, Bemerkung, DatenAnlageAm, DatenAnlageVon, DatenAnpassungAm, DatenAnpassungVon FROM tblJournal WHERE JournalIdent = p_JournalIdent$$

-- LfdNr 0 (the entries the dunning steps write) takes the next number of the invoice's journal
CREATE OR REPLACE PROCEDURE usp_IdentityNewJournal(p_AdressenIdent INT, p_BuchungsIdent INT, p_LfdNr SMALLINT, p_AutoBuchung TINYINT(1),
  p_BuchungsDatum DATETIME, p_BuchungsText VARCHAR(50), p_Soll DECIMAL(19,4), p_Haben DECIMAL(19,4), p_MahnBuchung TINYINT(1),
  p_NichtDrucken TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  IF IFNULL(p_LfdNr, 0) = 0 THEN
    SET p_LfdNr = (SELECT IFNULL(MAX(LfdNr), 0) + 1 FROM tblJournal WHERE BuchungsIdent = p_BuchungsIdent AND IFNULL(DelFlag, 0) = 0);
  END IF;
  INSERT INTO tblJournal (DelFlag, AdressenIdent, BuchungsIdent, LfdNr, AutoBuchung, BuchungsDatum, BuchungsText, Soll, Haben, MahnBuchung,
    NichtDrucken, Bemerkung, DatenAnlageVon)
  VALUES (0, p_AdressenIdent, p_BuchungsIdent, p_LfdNr, IFNULL(p_AutoBuchung, 0), p_BuchungsDatum, p_BuchungsText, IFNULL(p_Soll, 0),
    IFNULL(p_Haben, 0), IFNULL(p_MahnBuchung, 0), IFNULL(p_NichtDrucken, 0), p_Bemerkung, IFNULL(@SUSER_SNAME, SUBSTRING_INDEX(USER(), '@', 1)));
  SET p_identity = LAST_INSERT_ID();
END$$

-- The invoice entry (LfdNr 1) follows the amount that is due (with or without cash discount)
CREATE OR REPLACE PROCEDURE usp_UpdateJournal(p_JournalIdent INT, p_SollBetrag DECIMAL(19,4))
UPDATE tblJournal SET Soll = p_SollBetrag, DatenAnpassungAm = NOW(3) WHERE JournalIdent = p_JournalIdent$$

CREATE OR REPLACE PROCEDURE usp_CountJournal(p_BuchungsIdent INT, OUT p_CountJournal INT)
SET p_CountJournal = (SELECT COUNT(*) FROM tblJournal WHERE BuchungsIdent = p_BuchungsIdent AND IFNULL(DelFlag, 0) = 0)$$

-- Dunning -------------------------------------------------------------------------------------------------------------
-- A dunning process is a row of tblMahnungen: a proposal (MPAktiv 0, Mahnstufe 0, made by usp_SelectMahnungenDC for an
-- invoice open past its payment term) is activated at level 1, raised one level at a time, lowered, set directly to
-- a dunning text, cancelled (MPAbbruch) and reactivated, deleted (DelFlag). Each level takes title, texts, costs,
-- days to the next level and delivery notes from the dunning text (tblMahntexte) of that level (favourite first).
-- p_DelFlag: the DelFlag the row must have.

-- Sets a row to a dunning text: p_MahntextIdent, or when NULL the text of level p_Mahnstufe. p_Anzahl: rows changed.
CREATE OR REPLACE PROCEDURE usp_DoMahnungStufeSetzen(p_MahnungIdent INT, p_Mahnstufe TINYINT UNSIGNED, p_AnwenderIdent INT,
  INOUT p_MahntextIdent INT, OUT p_Anzahl INT)
BEGIN
  IF p_MahntextIdent IS NULL THEN
    SET p_MahntextIdent = (SELECT MahntextIdent FROM tblMahntexte WHERE Mahnstufe = p_Mahnstufe AND IFNULL(DelFlag, 0) = 0
      AND IFNULL(Sperre, 0) = 0 ORDER BY Favorit DESC, SRF, MahntextIdent LIMIT 1);
  END IF;
  UPDATE tblMahnungen m JOIN tblMahntexte t ON t.MahntextIdent = p_MahntextIdent AND IFNULL(t.DelFlag, 0) = 0 AND IFNULL(t.Sperre, 0) = 0
  SET m.MahntextIdent = t.MahntextIdent, m.Mahnstufe = t.Mahnstufe, m.MahnstufenDatum = CURDATE(), m.Mahntitel = t.Mahntitel,
    m.MahnObertext = t.MahnObertext, m.MahnUntertext = t.MahnUntertext, m.Journalausgabe = t.Journalausgabe, m.Mahnkosten = t.Mahnkosten,
    m.TageNeueStufe = t.TageNeueStufe, m.VersendungsformIdent = t.VersendungsformIdent, m.SendungsartIdent = t.SendungsartIdent,
    m.VorausverfuegungsIdent = t.VorausverfuegungsIdent, m.MPAktivDatum = IFNULL(m.MPAktivDatum, NOW(3)), m.MPAktiv = 1,
    m.SachbearbeiterIdent = p_AnwenderIdent, m.DatenAnpassungAm = NOW(3),
    m.DatenAnpassungVon = IF(p_AnwenderIdent = 1, 'sa', (SELECT LogInName FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = p_AnwenderIdent))
  WHERE m.MahnungIdent = p_MahnungIdent;
  SET p_Anzahl = ROW_COUNT();
END$$

-- 0 activated at level 1, 10 no proposal with this ident, 20 no dunning text of level 1, 30 not changed
CREATE OR REPLACE PROCEDURE usp_DoMahnungAktivieren(p_MahnungIdent INT, p_DelFlag TINYINT(1), p_AnwenderIdent INT, OUT p_MahntextIdent INT,
  OUT p_ErrorText VARCHAR(200))
proc: BEGIN
  DECLARE v_Anzahl INT;
  SET p_MahntextIdent = NULL, p_ErrorText = NULL;
  IF NOT EXISTS (SELECT 1 FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)
      AND IFNULL(MPAktiv, 0) = 0 AND IFNULL(MPAbbruch, 0) = 0) THEN
    SET p_ErrorText = 'Mahnvorschlag nicht vorhanden', @RETURN_VALUE = 10;
    LEAVE proc;
  END IF;
  CALL usp_DoMahnungStufeSetzen(p_MahnungIdent, 1, p_AnwenderIdent, p_MahntextIdent, v_Anzahl);
  IF p_MahntextIdent IS NULL THEN
    SET p_ErrorText = 'Kein Mahntext der Mahnstufe 1', @RETURN_VALUE = 20;
  ELSEIF v_Anzahl = 0 THEN
    SET p_ErrorText = 'Aktivierung fehlgeschlagen', @RETURN_VALUE = 30;
  ELSE
    SET @RETURN_VALUE = 0;
  END IF;
END$$

-- 0 raised, 10 no active process at level p_MahnstufeAusOV, 20 no higher dunning text, 30 the next text skips a level,
-- 40 not changed
CREATE OR REPLACE PROCEDURE usp_DoMahnungNextLevel(p_MahnungIdent INT, p_MahnstufeAusOV TINYINT UNSIGNED, p_DelFlag TINYINT(1),
  p_AnwenderIdent INT, OUT p_MahntextIdent INT, OUT p_ErrorText VARCHAR(200))
proc: BEGIN
  DECLARE v_Stufe, v_Neu, v_Anzahl INT;
  SET p_MahntextIdent = NULL, p_ErrorText = NULL;
  SET v_Stufe = (SELECT Mahnstufe FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)
    AND MPAktiv = 1 AND IFNULL(MPAbbruch, 0) = 0);
  IF v_Stufe IS NULL OR v_Stufe <> p_MahnstufeAusOV THEN
    SET p_ErrorText = 'Mahnprozess in dieser Mahnstufe nicht vorhanden', @RETURN_VALUE = 10;
    LEAVE proc;
  END IF;
  SET v_Neu = (SELECT MIN(Mahnstufe) FROM tblMahntexte WHERE Mahnstufe > v_Stufe AND IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0);
  IF v_Neu IS NULL THEN
    SET p_ErrorText = 'Kein Mahntext einer höheren Mahnstufe', @RETURN_VALUE = 20;
  ELSEIF v_Neu > v_Stufe + 1 THEN
    SET p_ErrorText = CONCAT('Die nächste Mahnstufe ', v_Neu, ' überspringt eine Mahnstufe'), @RETURN_VALUE = 30;
  ELSE
    CALL usp_DoMahnungStufeSetzen(p_MahnungIdent, v_Neu, p_AnwenderIdent, p_MahntextIdent, v_Anzahl);
    SET @RETURN_VALUE = IF(v_Anzahl = 0, 40, 0);
  END IF;
END$$

-- 0 lowered (a new period starts today), 10 the level is 1, 20 no active process at level p_MahnstufeAusOV,
-- 30 no dunning text of the level below, 40 not changed
CREATE OR REPLACE PROCEDURE usp_DoMahnungPreviousLevel(p_MahnungIdent INT, p_MahnstufeAusOV TINYINT UNSIGNED, p_DelFlag TINYINT(1),
  p_AnwenderIdent INT, OUT p_MahntextIdent INT, OUT p_ErrorText VARCHAR(200))
proc: BEGIN
  DECLARE v_Stufe, v_Anzahl INT;
  SET p_MahntextIdent = NULL, p_ErrorText = NULL;
  SET v_Stufe = (SELECT Mahnstufe FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)
    AND MPAktiv = 1 AND IFNULL(MPAbbruch, 0) = 0);
  IF v_Stufe IS NULL OR v_Stufe <> p_MahnstufeAusOV THEN
    SET p_ErrorText = 'Mahnprozess in dieser Mahnstufe nicht vorhanden', @RETURN_VALUE = 20;
  ELSEIF v_Stufe <= 1 THEN
    SET p_ErrorText = 'Die Mahnstufe ist 1', @RETURN_VALUE = 10;
  ELSE
    CALL usp_DoMahnungStufeSetzen(p_MahnungIdent, v_Stufe - 1, p_AnwenderIdent, p_MahntextIdent, v_Anzahl);
    IF p_MahntextIdent IS NULL THEN
      SET p_ErrorText = 'Kein Mahntext der niedrigeren Mahnstufe', @RETURN_VALUE = 30;
    ELSE
      SET @RETURN_VALUE = IF(v_Anzahl = 0, 40, 0);
    END IF;
  END IF;
END$$

-- Sets a proposal or an active process to the chosen dunning text (and activates it):
-- 0 set, 10 no process with the text p_MahntextIdentAusOV, 20 the chosen text no longer exists, 40 not changed
CREATE OR REPLACE PROCEDURE usp_DoMahnungDirektSetzen(p_MahnungIdent INT, p_MahntextIdentAusOV TINYINT UNSIGNED,
  p_MahntextIdentFuture TINYINT UNSIGNED, p_DelFlag TINYINT(1), p_AnwenderIdent INT, OUT p_MahntextIdent INT, OUT p_ErrorText VARCHAR(200))
proc: BEGIN
  DECLARE v_Anzahl INT;
  SET p_MahntextIdent = NULL, p_ErrorText = NULL;
  IF NOT EXISTS (SELECT 1 FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)
      AND IFNULL(MPAbbruch, 0) = 0 AND IFNULL(MahntextIdent, 0) = IFNULL(p_MahntextIdentAusOV, 0)) THEN
    SET p_ErrorText = 'Mahnprozess nicht vorhanden', @RETURN_VALUE = 10;
    LEAVE proc;
  END IF;
  IF NOT EXISTS (SELECT 1 FROM tblMahntexte WHERE MahntextIdent = p_MahntextIdentFuture AND Mahnstufe >= 1 AND IFNULL(DelFlag, 0) = 0
      AND IFNULL(Sperre, 0) = 0) THEN
    SET p_ErrorText = 'Gewählter Mahntext nicht vorhanden', @RETURN_VALUE = 20;
    LEAVE proc;
  END IF;
  SET p_MahntextIdent = p_MahntextIdentFuture;
  CALL usp_DoMahnungStufeSetzen(p_MahnungIdent, NULL, p_AnwenderIdent, p_MahntextIdent, v_Anzahl);
  SET @RETURN_VALUE = IF(v_Anzahl = 0, 40, 0);
END$$

-- p_Abbruch 1 cancels an active process (10 none active, 20 not changed), 0 reactivates a cancelled one (11 none, 21)
CREATE OR REPLACE PROCEDURE usp_DoMahnungAbbruch_Reakt(p_MahnungIdent INT, p_Abbruch TINYINT(1), p_DelFlag TINYINT(1), p_AnwenderIdent INT,
  OUT p_ErrorText VARCHAR(200))
proc: BEGIN
  SET p_ErrorText = NULL;
  IF NOT EXISTS (SELECT 1 FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)
      AND MPAktiv = 1 AND IFNULL(MPAbbruch, 0) = IF(p_Abbruch, 0, 1)) THEN
    SET p_ErrorText = IF(p_Abbruch, 'Aktiver Mahnprozess nicht vorhanden', 'Abgebrochener Mahnprozess nicht vorhanden'),
      @RETURN_VALUE = IF(p_Abbruch, 10, 11);
    LEAVE proc;
  END IF;
  UPDATE tblMahnungen SET MPAbbruch = IF(p_Abbruch, 1, 0), MPAbbruchDatum = IF(p_Abbruch, NOW(3), NULL), DatenAnpassungAm = NOW(3),
    DatenAnpassungVon = IF(p_AnwenderIdent = 1, 'sa', (SELECT LogInName FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = p_AnwenderIdent))
   WHERE MahnungIdent = p_MahnungIdent;
  SET @RETURN_VALUE = IF(ROW_COUNT() = 0, IF(p_Abbruch, 20, 21), 0);
END$$

-- 0 deleted (DelFlag), 10 no such process, 20 not changed
CREATE OR REPLACE PROCEDURE usp_DoMahnungDelete(p_MahnungIdent INT, p_AnwenderIdent INT, OUT p_ErrorText VARCHAR(200))
proc: BEGIN
  SET p_ErrorText = NULL;
  IF NOT EXISTS (SELECT 1 FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent AND IFNULL(DelFlag, 0) = 0) THEN
    SET p_ErrorText = 'Mahnprozess nicht vorhanden', @RETURN_VALUE = 10;
    LEAVE proc;
  END IF;
  UPDATE tblMahnungen SET DelFlag = 1, DatenAnpassungAm = NOW(3),
    DatenAnpassungVon = IF(p_AnwenderIdent = 1, 'sa', (SELECT LogInName FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = p_AnwenderIdent))
   WHERE MahnungIdent = p_MahnungIdent;
  SET @RETURN_VALUE = IF(ROW_COUNT() = 0, 20, 0);
END$$

-- frmMahnungenSng edits one process through SqlCommandBuilder
CREATE OR REPLACE PROCEDURE usp_SelectMahnungenSng(p_MahnungIdent INT)
SELECT MahnungIdent, DelFlag, BuchungsIdent, AdressenIdent, MahntextIdent, Mahnstufe, MahnstufenDatum, Mahntitel, MahnObertext, MahnUntertext,
  Journalausgabe, Mahnkosten, TageNeueStufe, MPAktiv, MPAktivDatum, MPAbbruch, MPAbbruchDatum, SachbearbeiterIdent, VersendungsformIdent,
  SendungsartIdent, VorausverfuegungsIdent, Bemerkung, DatenAnlageAm, DatenAnlageVon, DatenAnpassungAm, DatenAnpassungVon
 FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent$$

-- The letter's upper (1) or lower (2) text: the process's own, else that of its dunning text; 10 no such process
CREATE OR REPLACE PROCEDURE usp_UDF_RTFTextMahnung(p_MahntextBereich TINYINT UNSIGNED, p_MahnungIdent INT, OUT p_RTFText LONGTEXT)
BEGIN
  SET p_RTFText = (SELECT IF(p_MahntextBereich = 1, IFNULL(m.MahnObertext, t.MahnObertext), IFNULL(m.MahnUntertext, t.MahnUntertext))
    FROM tblMahnungen m LEFT JOIN tblMahntexte t ON t.MahntextIdent = m.MahntextIdent WHERE m.MahnungIdent = p_MahnungIdent);
  SET @RETURN_VALUE = IF(EXISTS (SELECT 1 FROM tblMahnungen WHERE MahnungIdent = p_MahnungIdent), 0, 10);
END$$

-- Notes ---------------------------------------------------------------------------------------------------------------
-- frmNotizenSng and frmNotizenGlobalSng edit one note through SqlCommandBuilder
CREATE OR REPLACE PROCEDURE usp_SelectNotizenSng(p_NotizenIdent INT)
SELECT NotizenIdent, DelFlag, AdressenIdent, ArtikelIdent, LieferantenIdent, DelFlagAdressenIdent, DelFlagArtikelIdent, DelFlagLieferantenIdent,
  Kurznotiz, Notiz, DatenAnlageAm, DatenAnlageVon, DatenAnpassungAm, DatenAnpassungVon FROM tblNotizen WHERE NotizenIdent = p_NotizenIdent$$

-- A missing ident is 0 (a note with all three 0 is global)
CREATE OR REPLACE PROCEDURE usp_IdentityNewNotizen(p_AdressenIdent INT, p_ArtikelIdent INT, p_LieferantenIdent INT, p_Kurznotiz VARCHAR(100),
  p_Notiz LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblNotizen (DelFlag, AdressenIdent, ArtikelIdent, LieferantenIdent, Kurznotiz, Notiz, DatenAnlageVon)
  VALUES (0, IFNULL(p_AdressenIdent, 0), IFNULL(p_ArtikelIdent, 0), IFNULL(p_LieferantenIdent, 0), p_Kurznotiz, p_Notiz,
    IFNULL(@SUSER_SNAME, SUBSTRING_INDEX(USER(), '@', 1)));
  SET p_identity = LAST_INSERT_ID();
END$$

-- The notes of a customer (1), article (2) or supplier (3); AllgemeinIdent: the ident of that record
CREATE OR REPLACE PROCEDURE usp_SelectNotizenMultiBasis(p_Basis TINYINT UNSIGNED, p_Ident INT)
SELECT n.NotizenIdent, p_Ident AS AllgemeinIdent, a.AdressenNummer,
  r.Artikelnummer AS ArtikelNummer, l.LieferantenNummer, n.Kurznotiz, n.DatenAnlageAm, n.DatenAnlageVon
 FROM tblNotizen n LEFT JOIN tblAdressen a ON a.AdressenIdent = n.AdressenIdent LEFT JOIN tblArtikel r ON r.ArtikelIdent = n.ArtikelIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = n.LieferantenIdent
 WHERE IFNULL(n.DelFlag, 0) = 0 AND CASE p_Basis WHEN 1 THEN n.AdressenIdent = p_Ident AND IFNULL(n.DelFlagAdressenIdent, 0) = 0
   WHEN 2 THEN n.ArtikelIdent = p_Ident AND IFNULL(n.DelFlagArtikelIdent, 0) = 0
   ELSE n.LieferantenIdent = p_Ident AND IFNULL(n.DelFlagLieferantenIdent, 0) = 0 END
 ORDER BY n.NotizenIdent$$
CREATE OR REPLACE PROCEDURE usp_SelectNotizenMultiAdressen(p_AdressenIdent INT) CALL usp_SelectNotizenMultiBasis(1, p_AdressenIdent)$$
CREATE OR REPLACE PROCEDURE usp_SelectNotizenMultiArtikel(p_ArtikelIdent INT) CALL usp_SelectNotizenMultiBasis(2, p_ArtikelIdent)$$
CREATE OR REPLACE PROCEDURE usp_SelectNotizenMultiLieferanten(p_LieferantenIdent INT) CALL usp_SelectNotizenMultiBasis(3, p_LieferantenIdent)$$

-- Follow-ups ----------------------------------------------------------------------------------------------------------
-- frmWiedervorlagenSng edits one follow-up through SqlCommandBuilder
CREATE OR REPLACE PROCEDURE usp_SelectWiedervorlagenSng(p_WiedervorlageIdent INT)
SELECT WiedervorlageIdent, DelFlag, VerweisIdent, VerweisNummer, VerweisbasisIdent, StammIdent, Deaktiviert, StdAnzeigeDatum, StdAnzeigeVorlauf,
  EndeDatum, Kurzbeschreibung, Beschreibung, Fortschritt, Anhang, ZielDatum, Erledigt, ErledigtDatum, ErledigtVermerk, VerantwortlicherIdent,
  PrioIdent, Status, DatenAnlageAm, DatenAnlageVon, DatenAnpassungAm, DatenAnpassungVon
 FROM tblWiedervorlagen WHERE WiedervorlageIdent = p_WiedervorlageIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewWiedervorlagen(p_DelFlag TINYINT(1), p_VerweisIdent INT, p_VerweisNummer VARCHAR(30),
  p_VerweisbasisIdent TINYINT UNSIGNED, p_StammIdent INT, p_Deaktiviert TINYINT(1), p_StdAnzeigeDatum DATETIME, p_StdAnzeigeVorlauf TINYINT UNSIGNED,
  p_EndeDatum DATETIME, p_Kurzbeschreibung VARCHAR(100), p_Beschreibung LONGTEXT, p_Fortschritt TINYINT UNSIGNED, p_Anhang VARCHAR(300),
  p_ZielDatum DATETIME, p_Erledigt TINYINT(1), p_ErledigtDatum DATETIME, p_ErledigtVermerk LONGTEXT, p_VerantwortlicherIdent SMALLINT,
  p_PrioIdent TINYINT UNSIGNED, p_Status VARCHAR(20), OUT p_identity INT)
BEGIN
  INSERT INTO tblWiedervorlagen (DelFlag, VerweisIdent, VerweisNummer, VerweisbasisIdent, StammIdent, Deaktiviert, StdAnzeigeDatum,
    StdAnzeigeVorlauf, EndeDatum, Kurzbeschreibung, Beschreibung, Fortschritt, Anhang, ZielDatum, Erledigt, ErledigtDatum, ErledigtVermerk,
    VerantwortlicherIdent, PrioIdent, Status, DatenAnlageVon)
  VALUES (IFNULL(p_DelFlag, 0), p_VerweisIdent, p_VerweisNummer, p_VerweisbasisIdent, p_StammIdent, IFNULL(p_Deaktiviert, 0), p_StdAnzeigeDatum,
    p_StdAnzeigeVorlauf, p_EndeDatum, p_Kurzbeschreibung, p_Beschreibung, p_Fortschritt, p_Anhang, p_ZielDatum, IFNULL(p_Erledigt, 0),
    p_ErledigtDatum, p_ErledigtVermerk, p_VerantwortlicherIdent, p_PrioIdent, p_Status, IFNULL(@SUSER_SNAME, SUBSTRING_INDEX(USER(), '@', 1)));
  SET p_identity = LAST_INSERT_ID();
END$$

DELIMITER ;

-- Invoice states that open items and dunning read by name: frmOffenePostenSng offers them, and a dunning process of a paid
-- ("Bezahlt") or closed ("Geschlossen") invoice may be deleted
INSERT IGNORE INTO tblBuchungsStatus (BuchungsstatusIdent, BuchungsStatus, SRF) VALUES (2, 'Teils bezahlt', 2), (4, 'Bezahlt', 4);

-- What a follow-up refers to (the callers pass 1 article note, 2 customer note, 3 supplier note, 4 global note; 0 none, which
-- its card's list must hold to keep it) and its priorities (frmWiedervorlagenSng: the second entry, 2, is the default "normal")
SET SESSION sql_mode = CONCAT_WS(',', NULLIF(@@sql_mode, ''), 'NO_AUTO_VALUE_ON_ZERO');
INSERT IGNORE INTO tblWVBasen (WVBasisIdent, WVBasis) VALUES (0, '---'), (1, 'Artikelnotiz'), (2, 'Adressennotiz'), (3, 'Lieferantennotiz'),
  (4, 'Globale Notiz');
INSERT IGNORE INTO tblWVPrio (WVPrioIdent, WVPrio) VALUES (1, 'Niedrig'), (2, 'Normal'), (3, 'Hoch');
