-- ElroNix database: procedures and functions of the documents (Buchungen: frmBuchungenSng, frmBuchungsDetailsSng,
-- frmBuchungsDetailsHGSng, frmBuchungenDuplizieren, the Buchungen pick lists) and of their printing (FktDruck, modDrucken),
-- and the fixed rows these forms test by ident. T-SQL @X is p_X; RETURN n is SET @RETURN_VALUE = n (README, The database).
-- BuchungsArtIdent: 2 Rechnung, 3 Lieferschein, 4 Gutschrift, 6 Bestellung (AdressenIdent is then a supplier), 8 Angebot,
-- 10 Auftragsbestätigung.
SET NAMES utf8mb4;
DELIMITER $$

-- Document header ---------------------------------------------------------------------------------------------------
-- A new document starts as a deleted empty row; frmBuchungenSng loads it (@DelFlag 1) and clears DelFlag when it is saved.
-- Its amounts start at 0: the line items add to them.
CREATE OR REPLACE PROCEDURE usp_IdentityNewBuchungen(OUT p_identity INT)
BEGIN
  INSERT INTO tblBuchungen (DelFlag, Umsatz, GesamtUmsatz, UmsatzsteuerES, UmsatzsteuerNS, UStSatzES, UStSatzNS, SummenRabatt)
  VALUES (1, 0, 0, 0, 0, 0, 0, 0);
  SET p_identity = LAST_INSERT_ID();
END$$

-- One document, written back through SqlCommandBuilder: tblBuchungen only. Without @DelFlag any row of that ident.
CREATE OR REPLACE PROCEDURE usp_SelectBuchungenSng(p_BuchungsIdent INT, p_DelFlag TINYINT(1))
SELECT * FROM tblBuchungen WHERE BuchungsIdent = p_BuchungsIdent AND (p_DelFlag IS NULL OR IFNULL(DelFlag, 0) = p_DelFlag)$$

-- Numbering: the number of the last document of a kind that has one, '' if none (fctNeueAutoNummerArray)
CREATE OR REPLACE PROCEDURE usp_LastBuchungsnummer(p_BuchungsartIdent INT, OUT p_BuchungsNummer VARCHAR(30))
SET p_BuchungsNummer = IFNULL((SELECT BuchungsNummer FROM tblBuchungen WHERE BuchungsArtIdent = p_BuchungsartIdent AND BuchungsNummer <> ''
  ORDER BY BuchungsIdent DESC LIMIT 1), '')$$

-- The highest number of a kind that fits the pattern (T-SQL LIKE classes such as [R][E][0-9][0-9], read as a regular expression)
CREATE OR REPLACE PROCEDURE usp_MaxBuchungsnummerWithFormat(p_Format VARCHAR(200), p_BuchungsartIdent TINYINT UNSIGNED,
  OUT p_BuchungsNummer VARCHAR(30))
SELECT MAX(BuchungsNummer) INTO p_BuchungsNummer FROM tblBuchungen
 WHERE BuchungsArtIdent = p_BuchungsartIdent AND BuchungsNummer REGEXP CONCAT('^', p_Format, '$')$$

-- The document that carries a number, 0 if none (fctValidierung: numbers are unique)
CREATE OR REPLACE PROCEDURE usp_SearchBuchungsNummer(p_BuchungsNummer VARCHAR(30), OUT p_BuchungsIdent INT)
SET p_BuchungsIdent = IFNULL((SELECT MIN(BuchungsIdent) FROM tblBuchungen WHERE BuchungsNummer = p_BuchungsNummer AND IFNULL(DelFlag, 0) = 0), 0)$$

-- The address of a document as the header shows it: customer (KD) or supplier (LI), its master address (Ident = its ident)
-- or an alternative address (Ident = AlternativAdressenIdent). The customer variants add its payment and tax defaults.
CREATE OR REPLACE PROCEDURE usp_SelectBuchungenAdresse(p_Ident INT, p_DelFlag TINYINT(1), p_Lieferant TINYINT(1), p_AA TINYINT(1),
  OUT p_AdressenIdent INT, OUT p_AlternativadressenIdent INT, OUT p_LfdNummer SMALLINT, OUT p_AdressenNummer VARCHAR(30),
  OUT p_AdressTyp TINYINT(1), OUT p_Anrede VARCHAR(40), OUT p_Berufsbezeichnung VARCHAR(30), OUT p_Titel VARCHAR(30),
  OUT p_Adresse VARCHAR(50), OUT p_Adresse2 VARCHAR(50), OUT p_Adressenzusatz VARCHAR(50), OUT p_Strasse VARCHAR(50),
  OUT p_Plz VARCHAR(10), OUT p_Ort VARCHAR(50), OUT p_PFPlz VARCHAR(10), OUT p_Postfach VARCHAR(10), OUT p_PFPrivileg TINYINT(1),
  OUT p_Land VARCHAR(30), OUT p_SkontobasisIdent TINYINT UNSIGNED, OUT p_SkontoIdent TINYINT UNSIGNED,
  OUT p_UmsatzsteuerBefreit TINYINT(1), OUT p_BuchungsbasisIdent TINYINT UNSIGNED)
SELECT IFNULL(x.AdressenIdent, x.LieferantenIdent), x.AlternativAdressenIdent, x.LfdNummer, x.Nummer, x.AdressTyp, an.Anrede,
  be.Berufsbezeichnung, ti.Titel, x.Adresse, x.Adresse2, x.Adressenzusatz, x.Strasse, o.Postleitzahl, o.Ort, po.Postleitzahl, x.Postfach,
  x.PFPrivileg, la.Land, k.SkontobasisIdent, k.SkontoIdent, k.UmsatzsteuerBefreit, k.BuchungsbasisIdent
 INTO p_AdressenIdent, p_AlternativadressenIdent, p_LfdNummer, p_AdressenNummer, p_AdressTyp, p_Anrede, p_Berufsbezeichnung, p_Titel,
  p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_Plz, p_Ort, p_PFPlz, p_Postfach, p_PFPrivileg, p_Land, p_SkontobasisIdent,
  p_SkontoIdent, p_UmsatzsteuerBefreit, p_BuchungsbasisIdent
 FROM (SELECT a.AdressenIdent, NULL AS LieferantenIdent, NULL AS AlternativAdressenIdent, NULL AS LfdNummer, a.AdressenNummer AS Nummer,
         a.AdressTyp, a.AnredeIdent, a.BerufsbezeichnungsIdent, a.TitelIdent, a.Adresse, a.Adresse2, a.Adressenzusatz, a.Strasse,
         a.OrtIdent, a.PFOrtIdent, a.Postfach, a.PFPrivileg, a.DelFlag
        FROM tblAdressen a WHERE p_Lieferant = 0 AND p_AA = 0 AND a.AdressenIdent = p_Ident
       UNION ALL
       SELECT NULL, l.LieferantenIdent, NULL, NULL, l.LieferantenNummer, l.AdressTyp, l.AnredeIdent, l.BerufsbezeichnungsIdent, l.TitelIdent,
         l.Adresse, l.Adresse2, l.Adressenzusatz, l.Strasse, l.OrtIdent, l.PFOrtIdent, l.Postfach, l.PFPrivileg, l.DelFlag
        FROM tblLieferanten l WHERE p_Lieferant = 1 AND p_AA = 0 AND l.LieferantenIdent = p_Ident
       UNION ALL
       SELECT x.AdressenIdent, x.LieferantenIdent, x.AlternativAdressenIdent, x.LfdNummer, IFNULL(a.AdressenNummer, l.LieferantenNummer),
         x.AdressTyp, x.AnredeIdent, x.BerufsbezeichnungsIdent, x.TitelIdent, x.Adresse, x.Adresse2, x.Adressenzusatz, x.Strasse,
         x.OrtIdent, x.PFOrtIdent, x.Postfach, x.PFPrivileg, x.DelFlag
        FROM tblAlternativAdressen x LEFT JOIN tblAdressen a ON a.AdressenIdent = x.AdressenIdent
         LEFT JOIN tblLieferanten l ON l.LieferantenIdent = x.LieferantenIdent
        WHERE p_AA = 1 AND x.AlternativAdressenIdent = p_Ident) x
  LEFT JOIN tblAdressen k ON p_Lieferant = 0 AND k.AdressenIdent = x.AdressenIdent
  LEFT JOIN tblAnreden an ON an.AnredeIdent = x.AnredeIdent
  LEFT JOIN tblBerufsbezeichnungen be ON be.BerufsbezeichnungsIdent = x.BerufsbezeichnungsIdent
  LEFT JOIN tblTitel ti ON ti.TitelIdent = x.TitelIdent LEFT JOIN tblOrte o ON o.OrtIdent = x.OrtIdent
  LEFT JOIN tblOrte po ON po.OrtIdent = x.PFOrtIdent LEFT JOIN tblLaender la ON la.LandIdent = o.LandIdent
 WHERE IFNULL(x.DelFlag, 0) = IFNULL(p_DelFlag, 0) LIMIT 1$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungen_KD_Adresse(p_Ident INT, p_DelFlag TINYINT(1), OUT p_AdressenIdent INT,
  OUT p_AlternativadressenIdent INT, OUT p_LfdNummer SMALLINT, OUT p_AdressenNummer VARCHAR(30), OUT p_AdressTyp TINYINT(1),
  OUT p_Anrede VARCHAR(40), OUT p_Berufsbezeichnung VARCHAR(30), OUT p_Titel VARCHAR(30), OUT p_Adresse VARCHAR(50),
  OUT p_Adresse2 VARCHAR(50), OUT p_Adressenzusatz VARCHAR(50), OUT p_Strasse VARCHAR(50), OUT p_Plz VARCHAR(10), OUT p_Ort VARCHAR(50),
  OUT p_PFPlz VARCHAR(10), OUT p_Postfach VARCHAR(10), OUT p_PFPrivileg TINYINT(1), OUT p_Land VARCHAR(30),
  OUT p_SkontobasisIdent TINYINT UNSIGNED, OUT p_SkontoIdent TINYINT UNSIGNED, OUT p_UmsatzsteuerBefreit TINYINT(1),
  OUT p_BuchungsbasisIdent TINYINT UNSIGNED)
CALL usp_SelectBuchungenAdresse(p_Ident, p_DelFlag, 0, 0, p_AdressenIdent, p_AlternativadressenIdent, p_LfdNummer, p_AdressenNummer,
  p_AdressTyp, p_Anrede, p_Berufsbezeichnung, p_Titel, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_Plz, p_Ort, p_PFPlz,
  p_Postfach, p_PFPrivileg, p_Land, p_SkontobasisIdent, p_SkontoIdent, p_UmsatzsteuerBefreit, p_BuchungsbasisIdent)$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungen_KD_AlternativAdresse(p_Ident INT, p_DelFlag TINYINT(1), OUT p_AdressenIdent INT,
  OUT p_AlternativadressenIdent INT, OUT p_LfdNummer SMALLINT, OUT p_AdressenNummer VARCHAR(30), OUT p_AdressTyp TINYINT(1),
  OUT p_Anrede VARCHAR(40), OUT p_Berufsbezeichnung VARCHAR(30), OUT p_Titel VARCHAR(30), OUT p_Adresse VARCHAR(50),
  OUT p_Adresse2 VARCHAR(50), OUT p_Adressenzusatz VARCHAR(50), OUT p_Strasse VARCHAR(50), OUT p_Plz VARCHAR(10), OUT p_Ort VARCHAR(50),
  OUT p_PFPlz VARCHAR(10), OUT p_Postfach VARCHAR(10), OUT p_PFPrivileg TINYINT(1), OUT p_Land VARCHAR(30),
  OUT p_SkontobasisIdent TINYINT UNSIGNED, OUT p_SkontoIdent TINYINT UNSIGNED, OUT p_UmsatzsteuerBefreit TINYINT(1),
  OUT p_BuchungsbasisIdent TINYINT UNSIGNED)
CALL usp_SelectBuchungenAdresse(p_Ident, p_DelFlag, 0, 1, p_AdressenIdent, p_AlternativadressenIdent, p_LfdNummer, p_AdressenNummer,
  p_AdressTyp, p_Anrede, p_Berufsbezeichnung, p_Titel, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_Plz, p_Ort, p_PFPlz,
  p_Postfach, p_PFPrivileg, p_Land, p_SkontobasisIdent, p_SkontoIdent, p_UmsatzsteuerBefreit, p_BuchungsbasisIdent)$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungen_LI_Adresse(p_Ident INT, p_DelFlag TINYINT(1), OUT p_AdressenIdent INT,
  OUT p_AlternativadressenIdent INT, OUT p_LfdNummer SMALLINT, OUT p_AdressenNummer VARCHAR(30), OUT p_AdressTyp TINYINT(1),
  OUT p_Anrede VARCHAR(40), OUT p_Berufsbezeichnung VARCHAR(30), OUT p_Titel VARCHAR(30), OUT p_Adresse VARCHAR(50),
  OUT p_Adresse2 VARCHAR(50), OUT p_Adressenzusatz VARCHAR(50), OUT p_Strasse VARCHAR(50), OUT p_Plz VARCHAR(10), OUT p_Ort VARCHAR(50),
  OUT p_PFPlz VARCHAR(10), OUT p_Postfach VARCHAR(10), OUT p_PFPrivileg TINYINT(1), OUT p_Land VARCHAR(30))
CALL usp_SelectBuchungenAdresse(p_Ident, p_DelFlag, 1, 0, p_AdressenIdent, p_AlternativadressenIdent, p_LfdNummer, p_AdressenNummer,
  p_AdressTyp, p_Anrede, p_Berufsbezeichnung, p_Titel, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_Plz, p_Ort, p_PFPlz,
  p_Postfach, p_PFPrivileg, p_Land, @x1, @x2, @x3, @x4)$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungen_LI_AlternativAdresse(p_Ident INT, p_DelFlag TINYINT(1), OUT p_AdressenIdent INT,
  OUT p_AlternativadressenIdent INT, OUT p_LfdNummer SMALLINT, OUT p_AdressenNummer VARCHAR(30), OUT p_AdressTyp TINYINT(1),
  OUT p_Anrede VARCHAR(40), OUT p_Berufsbezeichnung VARCHAR(30), OUT p_Titel VARCHAR(30), OUT p_Adresse VARCHAR(50),
  OUT p_Adresse2 VARCHAR(50), OUT p_Adressenzusatz VARCHAR(50), OUT p_Strasse VARCHAR(50), OUT p_Plz VARCHAR(10), OUT p_Ort VARCHAR(50),
  OUT p_PFPlz VARCHAR(10), OUT p_Postfach VARCHAR(10), OUT p_PFPrivileg TINYINT(1), OUT p_Land VARCHAR(30))
CALL usp_SelectBuchungenAdresse(p_Ident, p_DelFlag, 1, 1, p_AdressenIdent, p_AlternativadressenIdent, p_LfdNummer, p_AdressenNummer,
  p_AdressTyp, p_Anrede, p_Berufsbezeichnung, p_Titel, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_Plz, p_Ort, p_PFPlz,
  p_Postfach, p_PFPrivileg, p_Land, @x1, @x2, @x3, @x4)$$

-- Line items ----------------------------------------------------------------------------------------------------------
-- Position label (HG_POS) and sort key (HG_POS_SORT, p_Sort 1) as frmBuchungenSng builds them: the section's code and the
-- separator (DefPosTZ) before the position number when the line belongs to a section; the sort key pads a numeric number to 5.
CREATE OR REPLACE FUNCTION udf_HGPos(p_HGIdent INT, p_HGKennung VARCHAR(5), p_TZ VARCHAR(3), p_PosNr VARCHAR(5), p_Sort TINYINT(1))
 RETURNS VARCHAR(13) DETERMINISTIC
RETURN CONCAT(IF(IFNULL(p_HGIdent, 0) = 0, '', CONCAT(TRIM(IFNULL(p_HGKennung, '')), IFNULL(p_TZ, ''))),
  IF(p_Sort AND p_PosNr REGEXP '^[0-9]+$', RIGHT(CONCAT('0000', p_PosNr), 5), IFNULL(p_PosNr, '')))$$

-- The lines of a document for its grid; the ...Copy columns keep the stored net prices, the form shows gross ones over them.
-- @Stellen (DefPosStellen) is passed too; the stored position numbers already carry that width.
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetailsMulti(p_BuchungsIdent INT, p_Stellen TINYINT UNSIGNED, p_TZ CHAR(3))
SELECT d.BuchDetailIdent, d.BuchungsIdent, IFNULL(d.BuchungsDetailHGIdent, 0) AS BuchungsDetailHGIdent, d.PositionsNummer,
  d.ArtikelNummer, h.HGKennung, udf_HGPos(d.BuchungsDetailHGIdent, h.HGKennung, p_TZ, d.PositionsNummer, 0) AS HG_POS,
  udf_HGPos(d.BuchungsDetailHGIdent, h.HGKennung, p_TZ, d.PositionsNummer, 1) AS HG_POS_SORT, d.QualID1, d.QualID2,
  l.AdressenKurzkennung AS Lieferant, d.Menge, m.MeBezeichnungKurz AS ME, d.ArtikelBezeichnung1, d.ArtikelBezeichnung2,
  d.UmsatzsteuerSatz, d.PreisSTD, d.Preis, d.PreisGesamt, d.Skonto, d.Provision, d.PreisSTD AS PreisSTDCopy, d.Preis AS PreisCopy,
  d.PreisGesamt AS PreisGesamtCopy, d.AlternativProdukt, d.ArtikelNrLieferant
 FROM tblBuchungsDetails d LEFT JOIN tblBuchungsDetailsHG h ON h.BuchDetailHGIdent = d.BuchungsDetailHGIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = d.LieferantenIdent LEFT JOIN tblMe m ON m.MeIdent = d.MEIdent
 WHERE d.BuchungsIdent = p_BuchungsIdent AND IFNULL(d.DelFlag, 0) = 0 ORDER BY HG_POS_SORT, d.BuchDetailIdent$$

-- The same lines for frmBuchungenDuplizieren, each chosen for the copy (Auswahl) and without error (Fehler)
CREATE OR REPLACE PROCEDURE usp_SelectBuchungDuplizieren(p_BuchungsIdent INT, p_Stellen TINYINT UNSIGNED, p_TZ CHAR(3))
BEGIN
  DECLARE v_Ja, v_Nein TINYINT(1) DEFAULT 0;
  SET v_Ja = 1;
  SELECT v_Ja AS Auswahl, v_Nein AS Fehler, d.BuchDetailIdent, d.BuchungsIdent, IFNULL(d.BuchungsDetailHGIdent, 0) AS BuchungsDetailHGIdent,
    h.HGKennung, d.PositionsNummer, udf_HGPos(d.BuchungsDetailHGIdent, h.HGKennung, p_TZ, d.PositionsNummer, 0) AS HG_POS,
    udf_HGPos(d.BuchungsDetailHGIdent, h.HGKennung, p_TZ, d.PositionsNummer, 1) AS HG_POS_SORT, d.ArtikelNummer, d.QualID1, d.QualID2,
    d.ArtikelBezeichnung1, d.ArtikelBezeichnung2, d.Menge, m.MeBezeichnungKurz AS ME, l.AdressenKurzkennung AS Lieferant
   FROM tblBuchungsDetails d LEFT JOIN tblBuchungsDetailsHG h ON h.BuchDetailHGIdent = d.BuchungsDetailHGIdent
    LEFT JOIN tblLieferanten l ON l.LieferantenIdent = d.LieferantenIdent LEFT JOIN tblMe m ON m.MeIdent = d.MEIdent
   WHERE d.BuchungsIdent = p_BuchungsIdent AND IFNULL(d.DelFlag, 0) = 0 ORDER BY HG_POS_SORT, d.BuchDetailIdent;
END$$

-- One line, written back through SqlCommandBuilder: tblBuchungsDetails only
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetailsSng(p_BuchDetailIdent INT)
SELECT * FROM tblBuchungsDetails WHERE BuchDetailIdent = p_BuchDetailIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewBuchungsDetails(p_BuchungsIdent INT, p_BuchungsDetailHGIdent INT, p_PositionsNummer VARCHAR(5),
  p_ArtikelIdent INT, p_QualID1 VARCHAR(10), p_QualID2 VARCHAR(10), p_LieferantenIdent INT, p_LagerIdent INT, p_ArtikelNrLieferant VARCHAR(30),
  p_BestandAngepasst TINYINT(1), p_ArtikelNummer VARCHAR(30), p_InfoBasis TINYINT(1), p_ArtikelBezeichnung1 VARCHAR(70),
  p_ArtikelBezeichnung2 VARCHAR(70), p_Merkmale LONGTEXT, p_DruckenMerkmale TINYINT(1), p_Artikelbeschreibung LONGTEXT,
  p_DruckenBeschreibung TINYINT(1), p_AlternativProdukt TINYINT(1), p_KopfInfo LONGTEXT, p_FussInfo LONGTEXT, p_UmsatzsteuerSatz DECIMAL(5,2),
  p_MeIdent SMALLINT, p_PreisSTD DECIMAL(19,4), p_Preis DECIMAL(19,4), p_Menge DECIMAL(18,3), p_PreisGesamt DECIMAL(19,4),
  p_DirektRabatt DECIMAL(19,4), p_DirektrabattartIdent TINYINT UNSIGNED, p_PEGruppenIdent TINYINT UNSIGNED, p_PEVerfahrenIdent INT,
  p_Skonto TINYINT(1), p_Provision TINYINT(1), p_SonderPreis TINYINT(1), p_KategoriePreis TINYINT(1), p_KundenPreis TINYINT(1),
  p_ArtikelRabatt TINYINT(1), p_KundenRabatt TINYINT(1), p_KategorieRabatt TINYINT(1), p_WarenGrpRabatt TINYINT(1), p_AktionsRabatt TINYINT(1),
  p_Lagerhaltig TINYINT(1), p_AutoBestellung TINYINT(1), p_BuchungUnterbestand TINYINT(1), p_AutoBestandsanpassung TINYINT(1),
  p_StrgSW TINYINT(1), p_StrgSWPosition TINYINT(1), p_StrgZS TINYINT(1), p_StrgZSPosition TINYINT(1), p_StrgZSText VARCHAR(50),
  p_StrgTL TINYINT(1), p_StrgTLPosition TINYINT(1), p_StrgTLDicke TINYINT UNSIGNED, p_StrgFT TINYINT(1), p_StrgFTPosition TINYINT(1),
  p_StrgFTBeschreibung LONGTEXT, p_StrgAS TINYINT(1), p_StrgASPosition TINYINT(1), p_StrgASHoehe SMALLINT, p_Bemerkung LONGTEXT,
  OUT p_identity INT)
BEGIN
  INSERT INTO tblBuchungsDetails (DelFlag, BuchungsIdent, BuchungsDetailHGIdent, PositionsNummer, ArtikelIdent, QualID1, QualID2,
    LieferantenIdent, LagerIdent, ArtikelNrLieferant, BestandAngepasst, ArtikelNummer, InfoBasis, ArtikelBezeichnung1, ArtikelBezeichnung2,
    Merkmale, DruckenMerkmale, ArtikelBeschreibung, DruckenBeschreibung, AlternativProdukt, KopfInfo, FussInfo, UmsatzsteuerSatz, MEIdent,
    PreisSTD, Preis, Menge, PreisGesamt, DirektRabatt, DirektrabattartIdent, PEGruppenIdent, PEVerfahrenIdent, Skonto, Provision,
    SonderPreis, KategoriePreis, KundenPreis, ArtikelRabatt, KundenRabatt, KategorieRabatt, WarenGrpRabatt, AktionsRabatt, Lagerhaltig,
    AutoBestellung, BuchungUnterbestand, AutoBestandsanpassung, StrgSW, StrgSWPosition, StrgZS, StrgZSPosition, StrgZSText, StrgTL,
    StrgTLPosition, StrgTLDicke, StrgFT, StrgFTPosition, StrgFTBeschreibung, StrgAS, StrgASPosition, StrgASHoehe, Bemerkung)
  VALUES (0, p_BuchungsIdent, p_BuchungsDetailHGIdent, p_PositionsNummer, p_ArtikelIdent, p_QualID1, p_QualID2, p_LieferantenIdent,
    p_LagerIdent, p_ArtikelNrLieferant, p_BestandAngepasst, p_ArtikelNummer, p_InfoBasis, p_ArtikelBezeichnung1, p_ArtikelBezeichnung2,
    p_Merkmale, p_DruckenMerkmale, p_Artikelbeschreibung, p_DruckenBeschreibung, p_AlternativProdukt, p_KopfInfo, p_FussInfo,
    p_UmsatzsteuerSatz, p_MeIdent, p_PreisSTD, p_Preis, p_Menge, p_PreisGesamt, p_DirektRabatt, p_DirektrabattartIdent, p_PEGruppenIdent,
    p_PEVerfahrenIdent, p_Skonto, p_Provision, p_SonderPreis, p_KategoriePreis, p_KundenPreis, p_ArtikelRabatt, p_KundenRabatt,
    p_KategorieRabatt, p_WarenGrpRabatt, p_AktionsRabatt, p_Lagerhaltig, p_AutoBestellung, p_BuchungUnterbestand, p_AutoBestandsanpassung,
    p_StrgSW, p_StrgSWPosition, p_StrgZS, p_StrgZSPosition, p_StrgZSText, p_StrgTL, p_StrgTLPosition, p_StrgTLDicke, p_StrgFT,
    p_StrgFTPosition, p_StrgFTBeschreibung, p_StrgAS, p_StrgASPosition, p_StrgASHoehe, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

-- The article of a new line; UmsatzsteuerSatz: today's rate of its VAT number
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_ArtikelSng(p_ArtikelIdent INT)
SELECT a.*, (SELECT u.UmsatzsteuerSatz FROM tblUmsatzsteuer u WHERE u.UmsatzsteuerNummer = a.UmsatzsteuerNummer AND IFNULL(u.DelFlag, 0) = 0
   AND NOW() BETWEEN IFNULL(u.UmsatzsteuerVon, NOW()) AND IFNULL(u.UmsatzsteuerBis, NOW())
  ORDER BY u.UmsatzsteuerVon DESC LIMIT 1) AS UmsatzsteuerSatz
 FROM tblArtikel a WHERE a.ArtikelIdent = p_ArtikelIdent$$

-- The texts of an article, the printed ones (InfoBasis 1) or the internal ones
CREATE OR REPLACE PROCEDURE usp_SelectBuchDetails_InfoBasis_Artikel(p_ArtikelIdent INT, p_InfoBasis TINYINT(1), p_DelFlag TINYINT(1),
  OUT p_InfoBasis_Original TINYINT(1), OUT p_Bezeichnung1 VARCHAR(70), OUT p_Bezeichnung2 VARCHAR(70), OUT p_Serie VARCHAR(50),
  OUT p_Beschreibung LONGTEXT, OUT p_Drucken TINYINT(1))
SELECT InfoBasis, IF(p_InfoBasis, Artikelbezeichnung1, InterneArtikelbezeichnung1), IF(p_InfoBasis, Artikelbezeichnung2, InterneArtikelbezeichnung2),
  Serienbezeichnung, IF(p_InfoBasis, Beschreibung, InterneBeschreibung), IF(p_InfoBasis, DruckenBeschreibung, DruckenBeschreibungIntern)
 INTO p_InfoBasis_Original, p_Bezeichnung1, p_Bezeichnung2, p_Serie, p_Beschreibung, p_Drucken
 FROM tblArtikel WHERE ArtikelIdent = p_ArtikelIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

-- Variants of an article with their stock positions (one row per variant and stock position); MeBK: the unit of the stock,
-- else the article's stock unit (@MeIdent)
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_AVLagerMulti(p_ArtikelIdent INT, p_MeIdent SMALLINT)
SELECT v.ArtikelvariantenIdent, v.ArtikelIdent, v.LieferantenIdent, g.LagerIdent, l.AdressenKurzkennung AS AKZ, v.QualID1, g.QualID2,
  g.LagerBestand, IFNULL(m.MeBezeichnungKurz, n.MeBezeichnungKurz) AS MeBK, v.Favorit, v.Sperre, g.LID1, g.LID2, g.LID3, g.LID4, g.LID5,
  g.LagerMeIdent, v.ArtNrLieferant AS ArtikelNrLieferant, v.MindestBestellMenge, v.MaximalBestellMenge, v.MindestBestand
 FROM tblArtikelVarianten v LEFT JOIN tblLager g ON g.ArtikelvariantenIdent = v.ArtikelvariantenIdent AND IFNULL(g.DelFlag, 0) = 0
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = v.LieferantenIdent LEFT JOIN tblMe m ON m.MeIdent = g.LagerMeIdent
  LEFT JOIN tblMe n ON n.MeIdent = p_MeIdent
 WHERE v.ArtikelIdent = p_ArtikelIdent AND IFNULL(v.DelFlag, 0) = 0 AND IFNULL(v.DelFlagArtikelIdent, 0) = 0
 ORDER BY v.Favorit DESC, v.QualID1, g.QualID2, g.LagerIdent$$

-- One stock position, written back through SqlCommandBuilder: tblLager only
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_LagerSng(p_LagerIdent INT)
SELECT * FROM tblLager WHERE LagerIdent = p_LagerIdent$$

-- The stock position of a line; LagerBestand in thousandths (the caller divides by 1000); AdressenKK: the variant's supplier
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_AVLagerSng(p_LagerIdent INT, p_DelFlag TINYINT(1), OUT p_LID1 VARCHAR(10),
  OUT p_LID2 VARCHAR(10), OUT p_LID3 VARCHAR(10), OUT p_LID4 VARCHAR(10), OUT p_LID5 VARCHAR(10), OUT p_LagerMeIdent SMALLINT,
  OUT p_LagerBestand DECIMAL(21,0), OUT p_AdressenKK VARCHAR(43))
SELECT g.LID1, g.LID2, g.LID3, g.LID4, g.LID5, g.LagerMeIdent, ROUND(g.LagerBestand * 1000), l.AdressenKurzkennung
 INTO p_LID1, p_LID2, p_LID3, p_LID4, p_LID5, p_LagerMeIdent, p_LagerBestand, p_AdressenKK
 FROM tblLager g LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = g.ArtikelvariantenIdent
  LEFT JOIN tblLieferanten l ON l.LieferantenIdent = v.LieferantenIdent
 WHERE g.LagerIdent = p_LagerIdent AND IFNULL(g.DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_LieferantenSng(p_LieferantenIdent INT, p_DelFlag TINYINT(1), OUT p_AdressenKK VARCHAR(43))
SELECT AdressenKurzkennung INTO p_AdressenKK FROM tblLieferanten
 WHERE LieferantenIdent = p_LieferantenIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_AVSng(p_ArtikelIdent INT, p_LieferantenIdent INT, p_QualID1 VARCHAR(10),
  p_DelFlag TINYINT(1), OUT p_ArtikelvariantenIdent INT)
SET p_ArtikelvariantenIdent = (SELECT MIN(ArtikelvariantenIdent) FROM tblArtikelVarianten WHERE ArtikelIdent = p_ArtikelIdent
  AND IFNULL(LieferantenIdent, 0) = IFNULL(p_LieferantenIdent, 0) AND IFNULL(QualID1, '') = IFNULL(p_QualID1, '')
  AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0))$$

-- The price rules switched on for a customer today (special, category and customer prices)
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetails_KB_Preisgestaltung(p_AdressenIdent INT, p_DelFlag TINYINT(1),
  OUT p_SonderpreisAktiv TINYINT(1), OUT p_KategoriepreisAktiv TINYINT(1), OUT p_KundenpreisAktiv TINYINT(1))
SELECT IFNULL(Sonderpreis = 1 AND CURDATE() BETWEEN IFNULL(DATE(SonderpreisVon), CURDATE()) AND IFNULL(DATE(SonderpreisBis), CURDATE()), 0),
  IFNULL(Kategoriepreis = 1 AND CURDATE() BETWEEN IFNULL(DATE(KategoriepreisVon), CURDATE()) AND IFNULL(DATE(KategoriepreisBis), CURDATE()), 0),
  IFNULL(Kundenpreis = 1 AND CURDATE() BETWEEN IFNULL(DATE(KundenpreisVon), CURDATE()) AND IFNULL(DATE(KundenpreisBis), CURDATE()), 0)
 INTO p_SonderpreisAktiv, p_KategoriepreisAktiv, p_KundenpreisAktiv
 FROM tblAdressen WHERE AdressenIdent = p_AdressenIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

-- The features of a bar with the values of one record (FENBETODataIdent, DatenQuelle 2 = article) for the line's feature text
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetailsSng_FENBETODataMeta(p_FENBETODataIdent INT, p_FENBETOIdent SMALLINT,
  p_DatenQuelle TINYINT UNSIGNED)
SELECT m.FENBETOMerkmalIdent, IFNULL(m.FENBETOMerkmalNummer, '') AS FENBETOMerkmalNummer, m.LabelText, IFNULL(m.BoxTyp, 0) AS BoxTyp,
  d.Wert, d.Wert AS WertRTB, d.WertMe
 FROM tblFENBETOMeta m LEFT JOIN tblFENBETOData d ON d.FENBETOMerkmalIdent = m.FENBETOMerkmalIdent AND d.FENBETODataIdent = p_FENBETODataIdent
   AND d.DatenQuelle = p_DatenQuelle AND IFNULL(d.DelFlag, 0) = 0
 WHERE m.FENBETOIdent = p_FENBETOIdent AND IFNULL(m.DelFlag, 0) = 0 ORDER BY m.SRF, m.FENBETOMerkmalNummer$$

-- Sections (Hauptgruppen) ---------------------------------------------------------------------------------------------
-- The sections of a document for the line's choice list, after a row 0 for "no section"
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetailsHGMulti_Option(p_BuchungsIdent INT)
SELECT 0 AS BuchDetailHGIdent, p_BuchungsIdent AS BuchungsIdent, '' AS HGKennung, '' AS HGText, 0 AS SRF, 0 AS Sperre
UNION ALL
SELECT BuchDetailHGIdent, BuchungsIdent, HGKennung, HGText, SRF, Sperre FROM tblBuchungsDetailsHG
 WHERE BuchungsIdent = p_BuchungsIdent AND IFNULL(DelFlag, 0) = 0$$

-- One section, written back through SqlCommandBuilder: tblBuchungsDetailsHG only
CREATE OR REPLACE PROCEDURE usp_SelectBuchungsDetailsHGSng(p_BuchDetailHGIdent INT)
SELECT * FROM tblBuchungsDetailsHG WHERE BuchDetailHGIdent = p_BuchDetailHGIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewBuchungsDetailsHG(p_BuchungsIdent INT, p_HGKennung VARCHAR(5), p_HGText VARCHAR(50),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), OUT p_identity INT)
BEGIN
  INSERT INTO tblBuchungsDetailsHG (DelFlag, BuchungsIdent, HGKennung, HGText, SRF, Sperre)
  VALUES (0, p_BuchungsIdent, TRIM(p_HGKennung), p_HGText, p_SRF, p_Sperre);
  SET p_identity = LAST_INSERT_ID();
END$$

-- Lists of documents --------------------------------------------------------------------------------------------------
-- Whether a document belongs to a group of "Alle Buchungen": RI article (a line), AI customer, LI supplier (an order to it or
-- a line of its variants), AAI alternative address, PI project address
CREATE OR REPLACE FUNCTION udf_BuchungInGruppe(p_BuchungsIdent INT, p_Ident INT, p_Gruppe VARCHAR(3)) RETURNS TINYINT(1) READS SQL DATA
RETURN (SELECT CASE TRIM(p_Gruppe)
   WHEN 'RI' THEN EXISTS (SELECT 1 FROM tblBuchungsDetails d WHERE d.BuchungsIdent = b.BuchungsIdent AND d.ArtikelIdent = p_Ident
    AND IFNULL(d.DelFlag, 0) = 0)
   WHEN 'AI' THEN b.AdressenIdent = p_Ident AND b.BuchungsArtIdent <> 6
   WHEN 'LI' THEN (b.AdressenIdent = p_Ident AND b.BuchungsArtIdent = 6) OR EXISTS (SELECT 1 FROM tblBuchungsDetails d
    WHERE d.BuchungsIdent = b.BuchungsIdent AND d.LieferantenIdent = p_Ident AND IFNULL(d.DelFlag, 0) = 0)
   WHEN 'AAI' THEN b.AlternativadressenIdent = p_Ident
   WHEN 'PI' THEN b.ProjektIdent = p_Ident ELSE 0 END
  FROM tblBuchungen b WHERE b.BuchungsIdent = p_BuchungsIdent)$$

CREATE OR REPLACE PROCEDURE usp_SelectBuchungenSMMulti(p_Ident INT, p_Gruppe CHAR(3))
SELECT b.BuchungsIdent, b.BuchungsNummer, b.BuchungsArtIdent AS BuchungsartIdent, t.BuchungsArt, b.MatchCode, s.BuchungsStatus,
  b.BuchungsDatum, b.GesamtUmsatz
 FROM tblBuchungen b LEFT JOIN tblBuchungsArten t ON t.BuchungsartIdent = b.BuchungsArtIdent
  LEFT JOIN tblBuchungsStatus s ON s.BuchungsstatusIdent = b.BuchungsstatusIdent
 WHERE IFNULL(b.DelFlag, 0) = 0 AND udf_BuchungInGruppe(b.BuchungsIdent, p_Ident, p_Gruppe) ORDER BY b.BuchungsDatum DESC, b.BuchungsNummer$$

-- Their number; with exactly one document its ident and kind
CREATE OR REPLACE PROCEDURE usp_SelectBuchungenSMMultiCount(p_Ident INT, p_Gruppe CHAR(3), OUT p_CountDok INT, OUT p_BuchungsIdent INT,
  OUT p_BuchungsartIdent TINYINT UNSIGNED)
SELECT COUNT(*), MIN(BuchungsIdent), MIN(BuchungsArtIdent) INTO p_CountDok, p_BuchungsIdent, p_BuchungsartIdent FROM tblBuchungen
 WHERE IFNULL(DelFlag, 0) = 0 AND udf_BuchungInGruppe(BuchungsIdent, p_Ident, p_Gruppe)$$

-- The articles a customer had in its documents (one row per line); Inaktiv 'J' when the article is deleted
CREATE OR REPLACE PROCEDURE usp_SelectBuchungenSMArtikelMulti(p_AdressenIdent INT)
SELECT b.BuchungsIdent, d.ArtikelIdent, d.ArtikelNummer, d.ArtikelBezeichnung1 AS Artikelbezeichnung1,
  d.ArtikelBezeichnung2 AS Artikelbezeichnung2, d.QualID1, d.QualID2, b.BuchungsNummer, t.BuchungsArt, b.MatchCode, b.BuchungsDatum,
  b.BuchungsArtIdent AS BuchungsartIdent, IF(IFNULL(a.DelFlag, 1) = 0, 'N', 'J') AS Inaktiv
 FROM tblBuchungen b JOIN tblBuchungsDetails d ON d.BuchungsIdent = b.BuchungsIdent AND IFNULL(d.DelFlag, 0) = 0 AND d.ArtikelIdent > 0
  LEFT JOIN tblArtikel a ON a.ArtikelIdent = d.ArtikelIdent LEFT JOIN tblBuchungsArten t ON t.BuchungsartIdent = b.BuchungsArtIdent
 WHERE b.AdressenIdent = p_AdressenIdent AND b.BuchungsArtIdent <> 6 AND IFNULL(b.DelFlag, 0) = 0
 ORDER BY d.ArtikelNummer, b.BuchungsDatum DESC$$

-- The customers' documents that hold an article; Inaktiv 'J' when the customer is deleted, Status: its address status
CREATE OR REPLACE PROCEDURE usp_SelectBuchungenSMAdressenMulti(p_ArtikelIdent INT)
SELECT b.BuchungsIdent, b.AdressenIdent, a.AdressenNummer, a.Adresse, a.Adresse2, o.Postleitzahl, o.Ort, b.BuchungsNummer, t.BuchungsArt,
  b.MatchCode, b.BuchungsDatum, b.BuchungsArtIdent AS BuchungsartIdent, IF(IFNULL(a.DelFlag, 1) = 0, 'N', 'J') AS Inaktiv,
  s.Status, b.AlternativadressenIdent
 FROM tblBuchungen b LEFT JOIN tblAdressen a ON a.AdressenIdent = b.AdressenIdent LEFT JOIN tblOrte o ON o.OrtIdent = a.OrtIdent
  LEFT JOIN tblAdressstatus s ON s.AdressstatusIdent = a.AdressstatusIdent LEFT JOIN tblBuchungsArten t ON t.BuchungsartIdent = b.BuchungsArtIdent
 WHERE b.BuchungsArtIdent <> 6 AND IFNULL(b.DelFlag, 0) = 0 AND EXISTS (SELECT 1 FROM tblBuchungsDetails d
   WHERE d.BuchungsIdent = b.BuchungsIdent AND d.ArtikelIdent = p_ArtikelIdent AND IFNULL(d.DelFlag, 0) = 0)
 ORDER BY a.Adresse, a.Adresse2, b.BuchungsDatum DESC$$

-- Printing (FktDruck CDataMan, modDrucken) --------------------------------------------------------------------------
CREATE OR REPLACE FUNCTION udf_KopfinfoText(p_BuchungsIdent INT) RETURNS LONGTEXT READS SQL DATA
RETURN (SELECT KopfInfo FROM tblBuchungen WHERE BuchungsIdent = p_BuchungsIdent)$$

CREATE OR REPLACE FUNCTION udf_FussinfoText(p_BuchungsIdent INT) RETURNS LONGTEXT READS SQL DATA
RETURN (SELECT FussInfo FROM tblBuchungen WHERE BuchungsIdent = p_BuchungsIdent)$$

-- The payment terms text of a document as modFunktionen.fctSkontoText builds it for the form: the invoice text (kind 2) or the
-- quote text (8, 10) of its Skonto with the tags filled in (<SSatz1>, <SBetrag1>, <SDatum1>, <GBetrag>, <ZZDatum>, ...); the base
-- is the discountable lines (Skonto, no alternative product), gross when SkontobasisIdent is 2. '' when there is nothing to grant.
-- The third argument (0 from CDataMan) is not used.
CREATE OR REPLACE FUNCTION udf_SkontoText(p_BuchungsIdent INT, p_BuchungsArtIdent INT, p_Variante INT) RETURNS LONGTEXT READS SQL DATA
BEGIN
  DECLARE v_Text, v_Bez, v_Zusatz, v_Nr LONGTEXT;
  DECLARE v_Gesamt, v_Basis, v_Betrag, v_Satz DECIMAL(19,4);
  DECLARE v_Datum DATETIME(3);
  DECLARE v_Basisart, v_Ziel, v_Rnd, v_Zeit, v_ZeitText, v_Dez, v_AnzPos, v_VonPos, n INT DEFAULT 0;
  SELECT b.GesamtUmsatz, b.BuchungsDatum, b.SkontobasisIdent, k.SkontoBezeichnung, k.SkontoZusatz, IFNULL(k.ZahlungsZiel, 0),
    IFNULL(k.SumRndKenner, 0), CASE p_BuchungsArtIdent WHEN 2 THEN k.RechnungsText WHEN 8 THEN k.AngebotsText WHEN 10 THEN k.AngebotsText END
   INTO v_Gesamt, v_Datum, v_Basisart, v_Bez, v_Zusatz, v_Ziel, v_Rnd, v_Text
   FROM tblBuchungen b JOIN tblSkontos k ON k.SkontoIdent = b.SkontoIdent WHERE b.BuchungsIdent = p_BuchungsIdent;
  SELECT SUM(IF(Skonto, IF(v_Basisart = 2, ROUND(PreisGesamt * (100 + UmsatzsteuerSatz) / 100, 2), PreisGesamt), 0)), SUM(Skonto = 1), COUNT(*)
   INTO v_Basis, v_AnzPos, v_VonPos FROM tblBuchungsDetails
   WHERE BuchungsIdent = p_BuchungsIdent AND IFNULL(DelFlag, 0) = 0 AND IFNULL(AlternativProdukt, 0) = 0;
  IF IFNULL(v_Text, '') = '' OR IFNULL(v_Basis, 0) = 0 THEN RETURN ''; END IF;
  SET v_Gesamt = IFNULL(v_Gesamt, 0), v_Dez = IFNULL((SELECT Wert FROM tblSettings WHERE Bereich = 'S' AND Name = 'DefAnzDezSkontoSatz' LIMIT 1), 2);
  WHILE n < 4 DO
    SET n = n + 1;
    SELECT IFNULL(CASE n WHEN 1 THEN SkontoSatz1 WHEN 2 THEN SkontoSatz2 WHEN 3 THEN SkontoSatz3 ELSE SkontoSatz4 END, 0),
      IFNULL(CASE n WHEN 1 THEN SkontoZeitraum1 WHEN 2 THEN SkontoZeitraum2 WHEN 3 THEN SkontoZeitraum3 ELSE SkontoZeitraum4 END, 0)
     INTO v_Satz, v_Zeit FROM tblSkontos k JOIN tblBuchungen b ON b.SkontoIdent = k.SkontoIdent WHERE b.BuchungsIdent = p_BuchungsIdent;
    IF v_Satz = 0 AND v_Rnd = 0 THEN SET n = 4;
    ELSE
      IF n = 1 AND v_Rnd > 0 THEN
        -- rounding down the total (SumRndKenner 1..5: to 1, 5, 10, 100, 1000) instead of a rate
        SET v_Betrag = ELT(v_Rnd, 1, 5, 10, 100, 1000);
        IF v_Betrag >= v_Gesamt THEN RETURN 'Error'; END IF;
        SET v_Betrag = TRUNCATE(ROUND(v_Gesamt) / v_Betrag, 0) * v_Betrag, v_Satz = 0, v_ZeitText = 0;
      ELSE
        SET v_Betrag = v_Gesamt - ROUND(v_Basis * v_Satz / 100, 2), v_ZeitText = v_Zeit;
      END IF;
      SET v_Nr = n, v_Text = REPLACE(v_Text, '<VArt>', IF(v_Basisart = 2, 'Brutto', 'Netto'));
      SET v_Text = REPLACE(REPLACE(v_Text, '<SSatz>', FORMAT(v_Satz, v_Dez, 'de_DE')), CONCAT('<SSatz', v_Nr, '>'), FORMAT(v_Satz, v_Dez, 'de_DE'));
      SET v_Text = REPLACE(REPLACE(v_Text, '<SBetrag>', FORMAT(v_Betrag, 2, 'de_DE')), CONCAT('<SBetrag', v_Nr, '>'), FORMAT(v_Betrag, 2, 'de_DE'));
      SET v_Text = REPLACE(REPLACE(v_Text, '<SZeit>', v_ZeitText), CONCAT('<SZeit', v_Nr, '>'), v_ZeitText);
      SET v_Text = REPLACE(REPLACE(v_Text, '<SDatum>', DATE_FORMAT(v_Datum + INTERVAL v_Zeit DAY, '%d.%m.%Y')),
        CONCAT('<SDatum', v_Nr, '>'), DATE_FORMAT(v_Datum + INTERVAL v_Zeit DAY, '%d.%m.%Y'));
    END IF;
  END WHILE;
  RETURN REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(v_Text, '<BBetrag>', FORMAT(v_Basis, 2, 'de_DE')),
    '<GBetrag>', FORMAT(v_Gesamt, 2, 'de_DE')), '<ZZTage>', v_Ziel), '<ZZDatum>', DATE_FORMAT(v_Datum + INTERVAL v_Ziel DAY, '%d.%m.%Y')),
    '<RDatum>', DATE_FORMAT(v_Datum, '%d.%m.%Y')), '<SBez>', IFNULL(v_Bez, '')), '<AnzPos>', v_AnzPos), '<VonPos>', v_VonPos),
    '<SZusatz>', IFNULL(v_Zusatz, ''));
END$$

-- The RTF text of a document class (@DokuArt: RG, LS, GS, AG, AGB, BG, MNG, ...) for one area (@GrafikBereich = eRTFTextTyp:
-- 1 header first page, 2 header following pages, 3 footer, 4 information block), as frmEinstellungen stores it in the settings
CREATE OR REPLACE PROCEDURE usp_UDF_RTFText(p_DokuArt VARCHAR(3), p_GrafikBereich TINYINT UNSIGNED, p_BuchungsIdent INT, OUT p_RTFText LONGTEXT)
BEGIN
  SET p_RTFText = (SELECT Wert FROM tblSettings WHERE Bereich = 'S' AND Name = CONCAT('DefDruck_', p_DokuArt, '_',
    ELT(p_GrafikBereich, 'RTFKopfgrafikErsteSeite', 'RTFKopfgrafikFolgeseiten', 'RTFFussgrafik', 'RTFInformationsblock')) LIMIT 1);
  SET @RETURN_VALUE = 0;
END$$

DELIMITER ;

-- Fixed rows: the kinds of documents, their statuses, price bases, discount kinds, and the "none" rows of payment terms and
-- delivery notes that the document form's lists filter on (status 1..254 invoices, 255 all others; Skonto 0..254 or 255;
-- Zustellungsvermerk 0 in every group). Shared lists go in with INSERT IGNORE.
SET @sqlc_mode = @@sql_mode, SESSION sql_mode = CONCAT(@@sql_mode, ',NO_AUTO_VALUE_ON_ZERO');
INSERT IGNORE INTO tblBuchungsArten (BuchungsartIdent, BuchungsArt, BuchungsArtKB, SRF, Sperre) VALUES
  (2, 'Rechnung', 'RG', 2, 0), (3, 'Lieferschein', 'LS', 3, 0), (4, 'Gutschrift', 'GS', 4, 0), (6, 'Bestellung', 'BG', 6, 0),
  (8, 'Angebot', 'AG', 8, 0), (10, 'Auftragsbestätigung', 'AGB', 10, 0);
INSERT IGNORE INTO tblBuchungsStatus (BuchungsstatusIdent, BuchungsStatus, SRF) VALUES
  (1, 'offen', 1), (3, 'abgeschlossen', 3), (255, 'entfällt', 255);
INSERT IGNORE INTO tblPreisBasen (PreisbasisIdent, PreisBasis, SRF) VALUES (1, 'Netto', 1), (2, 'Brutto', 2), (255, 'entfällt', 255);
INSERT IGNORE INTO tblRabattArten (RabattartIdent, Rabattart, SRF) VALUES (1, 'Prozent', 1), (2, 'Betrag', 2);
INSERT IGNORE INTO tblSkontos (SkontoIdent, SkontoBezeichnung, SRF, Sperre) VALUES (0, 'Kein Skonto', 0, 0), (255, 'entfällt', 255, 0);
INSERT IGNORE INTO tblZustellungsvermerke (ZustellungsvermerkIdent, Zustellungsvermerk, Gruppe, SRF, Sperre) VALUES (0, '', '', 0, 0);
-- The rounding of a Skonto (SumRndKenner, frmSkontos' choice): the total rounded down to 1, 5, 10, 100 or 1000 (udf_SkontoText)
INSERT IGNORE INTO tblSkontoAbrunden (AbrundenIdent, AbrundenText) VALUES (0, '---'), (1, 'auf 1 abrunden'), (2, 'auf 5 abrunden'),
  (3, 'auf 10 abrunden'), (4, 'auf 100 abrunden'), (5, 'auf 1000 abrunden');
SET SESSION sql_mode = @sqlc_mode;

-- The defaults a first document reads (frmBuchungenSng.subDoAction, frmBuchungsDetailsSng), as frmEinstellungen stores them:
-- status open, no Skonto on a gross Skonto base, net documents, discount in percent; prices and sums to 2 places, quantities
-- to 3, rates to 2. Without them a new document gets price basis 0, which no list holds, and prices rounded to whole euros.
CALL usp_IdentityNewSettings('DefBuchungsstatusIdent', 1, 'Byte', 'A', '1', 1);
CALL usp_IdentityNewSettings('DefAdresseSkontoIdent', 1, 'Byte', 'A', '0', 1);
CALL usp_IdentityNewSettings('DefSkontobasisIdent', 1, 'Byte', 'A', '2', 1);
CALL usp_IdentityNewSettings('DefAdresseBuchungsbasisIdent', 1, 'Byte', 'A', '1', 1);
CALL usp_IdentityNewSettings('DefSummenrabattartIdent', 1, 'Byte', 'A', '1', 1);
CALL usp_IdentityNewSettings('DefAnzDezPreisNetto', 1, 'Byte', 'S', '2', 1);
CALL usp_IdentityNewSettings('DefAnzDezPreisBrutto', 1, 'Byte', 'S', '2', 1);
CALL usp_IdentityNewSettings('DefAnzDezSumPreisNetto', 1, 'Byte', 'S', '2', 1);
CALL usp_IdentityNewSettings('DefAnzDezSumPreisBrutto', 1, 'Byte', 'S', '2', 1);
CALL usp_IdentityNewSettings('DefAnzDezBestandMenge', 1, 'Byte', 'S', '3', 1);
CALL usp_IdentityNewSettings('DefAnzDezMwst', 1, 'Byte', 'S', '2', 1);
CALL usp_IdentityNewSettings('DefAnzDezSkontoSatz', 1, 'Byte', 'S', '2', 1);
