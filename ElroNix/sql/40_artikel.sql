-- ElroNix database: articles, variants, prices, discounts, units of an article, stock and its reports, feature bars (FENBETO).
-- Run with the mariadb client (DELIMITER). T-SQL @X is p_X; RETURN n is SET @RETURN_VALUE = n (README, The database).
-- The ...Sng procedures that the forms write back through SqlCommandBuilder select one base table with its key.
SET NAMES utf8mb4;

-- The card reads the discount settings of every article it opens (frmArtikelSng.5, Shown)
ALTER TABLE tblArtikel ALTER ArtikelrabattArt SET DEFAULT 0, ALTER ArtikelrabattBasis SET DEFAULT 0, ALTER ArtikelrabattVerfahren SET DEFAULT 0;

-- Exceptions of a stock position (frmArtikelSng, tab Lager)
CREATE TABLE tblLagerAusnahmen (
  LagerAusnahmeIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, LagerIdent INT, Gruppe VARCHAR(20), BuchungsIdent INT,
  Datum1 DATETIME(3), Datum2 DATETIME(3), LagerWert DECIMAL(18,3));

DELIMITER $$

-- Helpers ----------------------------------------------------------------------------------------------------------------
-- A price or discount row counts today when it is not locked and today lies in its period (modDatum.fctAktivPreiseRabatte)
CREATE OR REPLACE FUNCTION udf_Aktiv(p_Von DATETIME(3), p_Bis DATETIME(3), p_Sperre TINYINT(1)) RETURNS TINYINT(1) NOT DETERMINISTIC
RETURN IFNULL(p_Sperre, 0) = 0 AND IFNULL(p_Von, NOW()) <= NOW() AND (IFNULL(p_Bis, NOW()) >= NOW() OR p_Bis = CURDATE())$$

-- Upper limit of a tier as the lists sort it: 10 digits, 3 decimals; none (NULL, 0) is 'für alle weiteren'
CREATE OR REPLACE FUNCTION udf_MengeBisString(p_MengeBis DECIMAL(18,3)) RETURNS VARCHAR(20) DETERMINISTIC
RETURN IF(IFNULL(p_MengeBis, 0) <= 0, 'für alle weiteren', LPAD(REPLACE(CAST(p_MengeBis AS CHAR), '.', ','), 14, '0'))$$

-- VAT rate valid today of a VAT number
CREATE OR REPLACE FUNCTION udf_MwstSatz(p_UmsatzsteuerNummer TINYINT UNSIGNED) RETURNS DECIMAL(5,2) READS SQL DATA
RETURN (SELECT UmsatzsteuerSatz FROM tblUmsatzsteuer WHERE UmsatzsteuerNummer = p_UmsatzsteuerNummer AND IFNULL(DelFlag, 0) = 0
  AND IFNULL(Sperre, 0) = 0 AND NOW() BETWEEN IFNULL(UmsatzsteuerVon, NOW()) AND IFNULL(UmsatzsteuerBis, NOW()) ORDER BY UmsatzsteuerVon DESC LIMIT 1)$$

-- The unit of an article by type (VK, EK, LAGER, BASIS): with units tiers (MeStaffelAktiv) the flagged tier, else the
-- article's own; EK and LAGER fall back to VK (modFunktionen.fctMeAlle). 0 when there is none.
CREATE OR REPLACE FUNCTION udf_MeDirekt(p_ArtikelIdent INT, p_MeTyp VARCHAR(5)) RETURNS SMALLINT READS SQL DATA
BEGIN
  DECLARE v_Staffel TINYINT(1);
  DECLARE v_VK, v_EK, v_Basis, v_Lager SMALLINT;
  SELECT MAX(MeStaffelAktiv), MAX(NULLIF(VKMeIdent, 0)), MAX(NULLIF(EKMeIdent, 0)), MAX(NULLIF(BasisMeIdent, 0)), MAX(NULLIF(LagerMeIdent, 0))
    INTO v_Staffel, v_VK, v_EK, v_Basis, v_Lager FROM tblArtikel WHERE ArtikelIdent = p_ArtikelIdent;
  IF v_Staffel THEN
    SELECT MAX(IF(VKMe, MeIdent, NULL)), MAX(IF(EKMe, MeIdent, NULL)), MAX(IF(BasisMe, MeIdent, NULL)), MAX(IF(LagerMe, MeIdent, NULL))
      INTO v_VK, v_EK, v_Basis, v_Lager FROM tblMeStaffel WHERE ArtikelIdent = p_ArtikelIdent AND IFNULL(DelFlag, 0) = 0;
  END IF;
  RETURN IFNULL(CASE UPPER(TRIM(p_MeTyp)) WHEN 'VK' THEN v_VK WHEN 'EK' THEN IFNULL(v_EK, v_VK) WHEN 'LAGER' THEN IFNULL(v_Lager, v_VK)
    WHEN 'BASIS' THEN v_Basis END, 0);
END$$

CREATE OR REPLACE PROCEDURE usp_UDF_MeDirekt(p_ArtikelIdent INT, p_MeTyp VARCHAR(5), OUT p_MeIdent SMALLINT)
SET p_MeIdent = udf_MeDirekt(p_ArtikelIdent, p_MeTyp)$$

CREATE OR REPLACE PROCEDURE usp_MeAlle(p_ArtikelIdent INT, OUT p_VKMe SMALLINT, OUT p_EKMe SMALLINT, OUT p_BasisMe SMALLINT, OUT p_LagerMe SMALLINT)
SET p_VKMe = udf_MeDirekt(p_ArtikelIdent, 'VK'), p_EKMe = udf_MeDirekt(p_ArtikelIdent, 'EK'), p_BasisMe = udf_MeDirekt(p_ArtikelIdent, 'BASIS'),
  p_LagerMe = udf_MeDirekt(p_ArtikelIdent, 'LAGER')$$

-- Converts p_BuchMenge from unit p_Aktion into unit p_INMe; each is a unit type (VK, EK, LAGER, BASIS) or a MeIdent.
-- Units tiers: a tier row holds Anzahl units of its MeIdent per one AnzahlMeIdentPro; the way runs down the chain from the
-- first unit (dividing) or from the second (multiplying). Else both units must share a MeGruppe and convert by their base
-- factors (modFunktionen.fctUmrechnungMeStaffel, fctUmrechnungMeStandard). Return 0 = converted, 5 no article,
-- 10 a unit missing, 11 units of different groups, 25 no way through the tiers.
CREATE OR REPLACE PROCEDURE usp_CompMengeUmrechnungMe(p_ArtikelIdent INT, p_Aktion VARCHAR(5), p_INMe VARCHAR(5), p_BuchMenge DECIMAL(18,3),
  OUT p_NeueMenge DECIMAL(19,4), OUT p_Start_Bez VARCHAR(30), OUT p_Stopp_Bez VARCHAR(30), OUT p_Error_Text VARCHAR(500))
proc: BEGIN
  DECLARE v_Staffel TINYINT(1);
  DECLARE v_Von, v_Nach, v_Such, v_Pro SMALLINT;
  DECLARE v_Anzahl DECIMAL(18,3);
  DECLARE v_Menge DECIMAL(38,10);
  DECLARE v_FaktorVon, v_FaktorNach DOUBLE;
  DECLARE v_GruppeVon, v_GruppeNach VARCHAR(15);
  DECLARE i, n, v_Weg INT DEFAULT 0;
  SET p_NeueMenge = 0;
  SELECT MAX(IFNULL(MeStaffelAktiv, 0)) INTO v_Staffel FROM tblArtikel WHERE ArtikelIdent = p_ArtikelIdent;
  IF v_Staffel IS NULL THEN
    SET p_Error_Text = 'Der Artikel ist nicht vorhanden.', @RETURN_VALUE = 5; LEAVE proc;
  END IF;
  SET v_Von = IF(TRIM(p_Aktion) REGEXP '^[0-9]+$', TRIM(p_Aktion), udf_MeDirekt(p_ArtikelIdent, p_Aktion)),
    v_Nach = IF(TRIM(p_INMe) REGEXP '^[0-9]+$', TRIM(p_INMe), udf_MeDirekt(p_ArtikelIdent, p_INMe));
  SELECT MAX(MeBezeichnung), MAX(MeGruppe), MAX(BasisfaktorWert * POWER(10, IFNULL(BasisfaktorPotenz, 0)))
    INTO p_Start_Bez, v_GruppeVon, v_FaktorVon FROM tblMe WHERE MeIdent = v_Von;
  SELECT MAX(MeBezeichnung), MAX(MeGruppe), MAX(BasisfaktorWert * POWER(10, IFNULL(BasisfaktorPotenz, 0)))
    INTO p_Stopp_Bez, v_GruppeNach, v_FaktorNach FROM tblMe WHERE MeIdent = v_Nach;
  IF IFNULL(v_Von, 0) = 0 OR IFNULL(v_Nach, 0) = 0 THEN
    SET p_Error_Text = 'Die Mengeneinheit des Artikels fehlt.', @RETURN_VALUE = 10; LEAVE proc;
  END IF;
  IF v_Von = v_Nach THEN
    SET p_NeueMenge = p_BuchMenge; LEAVE proc;
  END IF;
  IF v_Staffel THEN
    SELECT COUNT(*) INTO n FROM tblMeStaffel WHERE ArtikelIdent = p_ArtikelIdent AND IFNULL(DelFlag, 0) = 0;
    WHILE v_Weg < 2 DO
      SET v_Such = IF(v_Weg = 0, v_Von, v_Nach), v_Menge = p_BuchMenge, i = 0;
      WHILE i < n DO
        SELECT MAX(Anzahl), MAX(AnzahlMeIdentPro) INTO v_Anzahl, v_Pro FROM tblMeStaffel
         WHERE ArtikelIdent = p_ArtikelIdent AND MeIdent = v_Such AND IFNULL(DelFlag, 0) = 0;
        IF IFNULL(v_Anzahl, 0) = 0 THEN
          SET i = n;
        ELSE
          SET v_Menge = IF(v_Weg = 0, v_Menge / v_Anzahl, v_Menge * v_Anzahl), v_Such = v_Pro, i = i + 1;
          IF v_Pro = IF(v_Weg = 0, v_Nach, v_Von) THEN
            SET p_NeueMenge = v_Menge; LEAVE proc;
          END IF;
        END IF;
      END WHILE;
      SET v_Weg = v_Weg + 1;
    END WHILE;
    SET p_Error_Text = 'Die Mengeneinheiten-Staffel lässt keine Umrechnung zwischen diesen Einheiten zu.', @RETURN_VALUE = 25; LEAVE proc;
  END IF;
  IF v_GruppeVon IS NULL OR v_GruppeVon <> IFNULL(v_GruppeNach, '') OR IFNULL(v_FaktorVon, 0) = 0 OR IFNULL(v_FaktorNach, 0) = 0 THEN
    SET p_Error_Text = 'Die Mengeneinheiten gehören zu unterschiedlichen Einheiten-Gruppen.', @RETURN_VALUE = 11; LEAVE proc;
  END IF;
  SET p_NeueMenge = ROUND(p_BuchMenge * v_FaktorVon / v_FaktorNach, 3);
END$$

-- Article discount on the price p_Preis. Basis 1 Menge (tiers in the unit p_MEIdent), 2 Preis, 3 Umsatz (tiers in the unit
-- Euro, MeIdent 255); Art 1 percent, 2 amount off each unit; Verfahren 1 (GES): the reached tier counts for the whole
-- quantity, 2 (STU): each slice of quantity or turnover at its own tier. A tier's MengeBis 0 or NULL has no upper limit.
-- Without discount rows the price stays; beyond the last limit no price (0) is found.
CREATE OR REPLACE PROCEDURE usp_CompRabattArtikel(p_ArtikelIdent INT, p_QualID1 VARCHAR(10), p_MEIdent SMALLINT, p_Preis DECIMAL(19,4),
  p_Menge DECIMAL(18,3), p_ArtikelrabattBasis TINYINT UNSIGNED, p_ArtikelrabattVerfahren TINYINT UNSIGNED, p_ArtikelrabattArt TINYINT UNSIGNED,
  p_QualID1_Aktiv TINYINT(1), p_AnzDezPreisNetto TINYINT UNSIGNED, OUT p_VKPreis DECIMAL(19,4), OUT p_VKPreisGesamt DECIMAL(19,4),
  OUT p_VKVerfahren VARCHAR(5))
BEGIN
  DECLARE v_Ende, v_Zeilen, v_Fertig TINYINT DEFAULT 0;
  DECLARE v_Bis, v_Unten DECIMAL(38,10) DEFAULT 0;
  DECLARE v_Satz DECIMAL(19,4);
  DECLARE v_Wert, v_Summe, v_Preis DECIMAL(38,10) DEFAULT 0;
  DECLARE v_Dez INT DEFAULT IFNULL(p_AnzDezPreisNetto, 2);
  DECLARE v_Stufe TINYINT DEFAULT p_ArtikelrabattVerfahren = 2 AND p_ArtikelrabattBasis IN (1, 3) AND p_Menge > 0 AND p_Preis > 0;
  DECLARE cur CURSOR FOR
    SELECT IF(IFNULL(r.MengeBis, 0) <= 0, 1e15, r.MengeBis) AS Bis, r.ArtikelRabatt FROM tblArtikelRabatte r
      LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = r.ArtikelvariantenIdent
     WHERE r.ArtikelIdent = p_ArtikelIdent AND IFNULL(r.DelFlag, 0) = 0 AND udf_Aktiv(r.GueltigVon, r.GueltigBis, r.Sperre)
       AND r.MEIdent = IF(p_ArtikelrabattBasis = 1, p_MEIdent, 255)
       AND (IFNULL(p_QualID1_Aktiv, 0) = 0 OR IFNULL(r.ArtikelvariantenIdent, 0) = 0 OR v.QualID1 <=> NULLIF(TRIM(p_QualID1), ''))
     ORDER BY Bis, IFNULL(r.ArtikelvariantenIdent, 0) = 0;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_Ende = 1;
  SET v_Wert = CASE p_ArtikelrabattBasis WHEN 1 THEN p_Menge WHEN 2 THEN p_Preis ELSE p_Preis * p_Menge END;
  SET p_VKVerfahren = (SELECT RabattVerfahrenKK FROM tblRabattVerfahren WHERE RabattVerfahrenIdent = p_ArtikelrabattVerfahren);
  OPEN cur;
  tiers: LOOP
    FETCH cur INTO v_Bis, v_Satz;
    IF v_Ende THEN LEAVE tiers; END IF;
    SET v_Zeilen = 1;
    IF v_Bis > v_Unten THEN
      SET v_Preis = GREATEST(0, IF(p_ArtikelrabattArt = 2, p_Preis - v_Satz, p_Preis * (100 - v_Satz) / 100));
      IF v_Stufe THEN
        SET v_Summe = v_Summe + (LEAST(v_Wert, v_Bis) - v_Unten) / IF(p_ArtikelrabattBasis = 3, p_Preis, 1) * v_Preis;
      END IF;
      SET v_Unten = v_Bis;
      IF v_Wert <= v_Bis THEN SET v_Fertig = 1; LEAVE tiers; END IF;
    END IF;
  END LOOP;
  CLOSE cur;
  IF v_Zeilen = 0 THEN
    SET p_VKPreis = ROUND(p_Preis, v_Dez), p_VKPreisGesamt = ROUND(p_Preis * p_Menge, v_Dez);
  ELSEIF v_Fertig = 0 THEN
    SET p_VKPreis = 0, p_VKPreisGesamt = 0;
  ELSEIF v_Stufe THEN
    SET p_VKPreis = ROUND(v_Summe / p_Menge, v_Dez), p_VKPreisGesamt = ROUND(v_Summe, v_Dez);
  ELSE
    SET p_VKPreis = ROUND(v_Preis, v_Dez), p_VKPreisGesamt = ROUND(ROUND(v_Preis, v_Dez) * p_Menge, v_Dez);
  END IF;
END$$

-- Selling price of a document line in the line's unit p_MEIdent. The customer price (KND_Preis) goes before the special
-- price (SON_Preis), which goes before the standard price; only the standard price takes the article discount (ART_Rabatt,
-- when the article's discount is switched on for today). Rows of another variant (QualID1) or QualID2 count only while that
-- level is off. Category prices and customer, category, product-group and campaign discounts have no rows in this database.
-- VKGruppe: PEGruppenKK of the way found; return status: 1 customer price, 2 special price, 4 standard price, 5 no price.
CREATE OR REPLACE PROCEDURE usp_CompVKPreisErmittlung(p_ArtikelIdent INT, p_AdressenIdent INT, p_QualID1 VARCHAR(10), p_QualID2 VARCHAR(10),
  p_Menge DECIMAL(18,3), p_MEIdent SMALLINT, p_SON_Preis TINYINT(1), p_KND_Preis TINYINT(1), p_KAT_Preis TINYINT(1), p_ART_Rabatt TINYINT(1),
  p_KND_Rabatt TINYINT(1), p_KAT_Rabatt TINYINT(1), p_WRG_Rabatt TINYINT(1), p_AKT_Rabatt TINYINT(1), p_QualID1_Aktiv TINYINT(1),
  p_QualID2_Aktiv TINYINT(1), p_AnzDezPreisNetto TINYINT UNSIGNED, OUT p_VKPreisStd DECIMAL(19,4), OUT p_VKPreis DECIMAL(19,4),
  OUT p_VKPreisGesamt DECIMAL(19,4), OUT p_VKGruppe VARCHAR(5), OUT p_VKVerfahren VARCHAR(5), OUT p_VKError VARCHAR(100))
BEGIN
  DECLARE v_Q1 VARCHAR(10) DEFAULT NULLIF(TRIM(p_QualID1), '');
  DECLARE v_Q2 VARCHAR(10) DEFAULT NULLIF(TRIM(p_QualID2), '');
  DECLARE v_Q1Aktiv TINYINT DEFAULT IFNULL(p_QualID1_Aktiv, 0);
  DECLARE v_Q2Aktiv TINYINT DEFAULT IFNULL(p_QualID2_Aktiv, 0);
  DECLARE v_Dez INT DEFAULT IFNULL(p_AnzDezPreisNetto, 2);
  DECLARE v_Menge DECIMAL(18,3) DEFAULT ABS(IFNULL(p_Menge, 0));
  DECLARE v_Preis DECIMAL(19,4);
  DECLARE v_Stufe INT DEFAULT 5;
  DECLARE v_Rabatt, v_Basis, v_Verfahren, v_Art TINYINT UNSIGNED;
  SET p_VKVerfahren = '', p_VKError = '';
  SET p_VKPreisStd = (SELECT p.VKPreisNetto FROM tblArtikelPreiseStd p LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = p.ArtikelvariantenIdent
     WHERE p.ArtikelIdent = p_ArtikelIdent AND p.MEIdent = p_MEIdent AND IFNULL(p.DelFlag, 0) = 0 AND udf_Aktiv(p.GueltigVon, p.GueltigBis, p.Sperre)
       AND (v_Q1Aktiv = 0 OR IFNULL(p.ArtikelvariantenIdent, 0) = 0 OR v.QualID1 <=> v_Q1)
     ORDER BY IFNULL(p.ArtikelvariantenIdent, 0) = 0, p.GueltigVon DESC, p.ArtikelPreisStdIdent LIMIT 1);
  IF IFNULL(p_KND_Preis, 1) THEN
    SET v_Preis = (SELECT k.Kundenpreis FROM tblKundenPreise k LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = k.ArtikelvariantenIdent
       WHERE k.AdressenIdent = p_AdressenIdent AND k.ArtikelIdent = p_ArtikelIdent AND k.MEIdent = p_MEIdent
         AND IFNULL(k.DelFlagAdressenIdent, 0) = 0 AND IFNULL(k.DelFlagArtikelIdent, 0) = 0 AND udf_Aktiv(k.GueltigVon, k.GueltigBis, k.Sperre)
         AND (v_Q1Aktiv = 0 OR IFNULL(k.ArtikelvariantenIdent, 0) = 0 OR IFNULL(v.QualID1, k.QualID1) <=> v_Q1)
         AND (v_Q2Aktiv = 0 OR IFNULL(k.QualID2, '') = '' OR k.QualID2 = v_Q2) AND (IFNULL(k.MengeBis, 0) <= 0 OR v_Menge <= k.MengeBis)
       ORDER BY IF(IFNULL(k.MengeBis, 0) <= 0, 1e15, k.MengeBis), IFNULL(k.ArtikelvariantenIdent, 0) = 0, IFNULL(k.QualID2, '') = '' LIMIT 1);
    IF v_Preis IS NOT NULL THEN SET v_Stufe = 1, p_VKGruppe = 'KNP'; END IF;
  END IF;
  IF v_Preis IS NULL AND IFNULL(p_SON_Preis, 1) THEN
    SET v_Preis = (SELECT s.ArtikelPreis FROM tblArtikelPreise s LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = s.ArtikelvariantenIdent
       WHERE s.ArtikelIdent = p_ArtikelIdent AND s.MEIdent = p_MEIdent AND IFNULL(s.DelFlag, 0) = 0 AND udf_Aktiv(s.GueltigVon, s.GueltigBis, s.Sperre)
         AND (v_Q1Aktiv = 0 OR IFNULL(s.ArtikelvariantenIdent, 0) = 0 OR v.QualID1 <=> v_Q1)
         AND (v_Q2Aktiv = 0 OR IFNULL(s.QualID2, '') = '' OR s.QualID2 = v_Q2) AND (IFNULL(s.MengeBis, 0) <= 0 OR v_Menge <= s.MengeBis)
       ORDER BY IF(IFNULL(s.MengeBis, 0) <= 0, 1e15, s.MengeBis), IFNULL(s.ArtikelvariantenIdent, 0) = 0, IFNULL(s.QualID2, '') = '' LIMIT 1);
    IF v_Preis IS NOT NULL THEN SET v_Stufe = 2, p_VKGruppe = 'SOP'; END IF;
  END IF;
  IF v_Preis IS NULL AND p_VKPreisStd IS NOT NULL THEN
    SET v_Preis = p_VKPreisStd, v_Stufe = 4, p_VKGruppe = 'STD';
    SELECT MAX(Artikelrabatt AND NOW() BETWEEN IFNULL(ArtikelrabattVon, NOW()) AND IFNULL(ArtikelrabattBis, NOW())), MAX(ArtikelrabattBasis),
      MAX(ArtikelrabattVerfahren), MAX(ArtikelrabattArt) INTO v_Rabatt, v_Basis, v_Verfahren, v_Art FROM tblArtikel WHERE ArtikelIdent = p_ArtikelIdent;
    IF IFNULL(p_ART_Rabatt, 1) AND v_Rabatt AND v_Basis > 0 AND v_Verfahren > 0 AND v_Art > 0 THEN
      CALL usp_CompRabattArtikel(p_ArtikelIdent, v_Q1, p_MEIdent, p_VKPreisStd, v_Menge, v_Basis, v_Verfahren, v_Art, v_Q1Aktiv, v_Dez,
        p_VKPreis, p_VKPreisGesamt, p_VKVerfahren);
      IF p_VKPreis > 0 AND p_VKPreis <> ROUND(p_VKPreisStd, v_Dez) THEN
        SET v_Preis = p_VKPreis, p_VKGruppe = 'ARR';
      ELSE
        SET p_VKVerfahren = '';
      END IF;
    END IF;
  END IF;
  IF v_Preis IS NULL THEN
    SET p_VKPreis = 0, p_VKPreisGesamt = 0, p_VKGruppe = '', p_VKError = 'Kein Preis ermittelt';
  ELSE
    SET p_VKPreis = ROUND(v_Preis, v_Dez), p_VKPreisGesamt = ROUND(ROUND(v_Preis, v_Dez) * v_Menge, v_Dez);
  END IF;
  SET p_VKPreisStd = IFNULL(p_VKPreisStd, 0), @RETURN_VALUE = v_Stufe;
END$$

-- Article card (frmArtikelSng) -----------------------------------------------------------------------------------------------
-- A new article starts as a deleted row (DelFlag 1) that the card loads and saves
CREATE OR REPLACE PROCEDURE usp_IdentityNewArtikel(OUT p_identity INT)
BEGIN
  INSERT INTO tblArtikel (DelFlag) VALUES (1);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectArtikelSng(p_ArtikelIdent INT, p_DelFlag TINYINT(1))
SELECT ArtikelIdent, DelFlag, Artikelnummer, Matchcode, ArtikelstatusIdent, WarenGruppenIdent, FENBETOIdent, Artikelbezeichnung1, Artikelbezeichnung2,
  InterneArtikelbezeichnung1, InterneArtikelbezeichnung2, Serienbezeichnung, Beschreibung, InterneBeschreibung, DruckenBeschreibung,
  DruckenBeschreibungIntern, InfoBasis, UmsatzsteuerNummer, VKMeIdent, EKMeIdent, LagerMeIdent, BasisMeIdent, MeStaffelAktiv, Lagerhaltig,
  AutoBestellung, AutoBestandsanpassung, BuchungUnterbestand, Artikelrabatt, ArtikelrabattArt, ArtikelrabattBasis, ArtikelrabattVerfahren,
  ArtikelrabattVon, ArtikelrabattBis, Provision, ProvisionVon, ProvisionBis, Skonto, SkontoVon, SkontoBis, SoundexID, Bemerkung
 FROM tblArtikel WHERE ArtikelIdent = p_ArtikelIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

-- The last number given (newest article with a number), the highest number matching a pattern of [x] classes (modFunktionen)
CREATE OR REPLACE PROCEDURE usp_LastArtikelnummer(OUT p_ArtikelNummer VARCHAR(30))
SET p_ArtikelNummer = IFNULL((SELECT Artikelnummer FROM tblArtikel WHERE IFNULL(Artikelnummer, '') <> '' ORDER BY ArtikelIdent DESC LIMIT 1), '')$$

CREATE OR REPLACE PROCEDURE usp_MaxArtikelnummerWithFormat(p_Format VARCHAR(200), OUT p_ArtikelNummer VARCHAR(30))
SET p_ArtikelNummer = (SELECT MAX(Artikelnummer) FROM tblArtikel WHERE Artikelnummer RLIKE CONCAT('^', p_Format, '$'))$$

CREATE OR REPLACE PROCEDURE usp_SearchArtikelNummer(p_ArtikelNummer VARCHAR(30), OUT p_ArtikelIdent INT)
SET p_ArtikelIdent = IFNULL((SELECT MIN(ArtikelIdent) FROM tblArtikel WHERE Artikelnummer = p_ArtikelNummer AND IFNULL(DelFlag, 0) = 0), 0)$$

CREATE OR REPLACE PROCEDURE usp_SearchArtikelIdent(p_ArtikelIdent INT, OUT p_ArtikelNummer VARCHAR(30))
SET p_ArtikelNummer = IFNULL((SELECT Artikelnummer FROM tblArtikel WHERE ArtikelIdent = p_ArtikelIdent), '')$$

-- Variants of an article; DelFlag: those deleted on the article side (DelFlagArtikelIdent). Mwst: today's VAT rate,
-- EKMe: the article's purchase unit.
CREATE OR REPLACE PROCEDURE usp_SelectArtikelVariantenMulti(p_ArtikelIdent INT, p_DelFlag TINYINT(1))
SELECT v.ArtikelvariantenIdent, v.ArtikelIdent, v.LieferantenIdent, l.AdressenKurzkennung AS AdressenKurzKennung, v.QualID1,
  udf_MwstSatz(a.UmsatzsteuerNummer) AS Mwst, v.PreisEKNetto, ROUND(v.PreisEKNetto * (100 + IFNULL(udf_MwstSatz(a.UmsatzsteuerNummer), 0)) / 100, 4) AS PreisEKBrutto,
  v.PreisVKNetto, ROUND(v.PreisVKNetto * (100 + IFNULL(udf_MwstSatz(a.UmsatzsteuerNummer), 0)) / 100, 4) AS PreisVKBrutto, v.MindestBestand,
  v.Favorit, v.Sperre, m.MeBezeichnungKurz AS EKMe
 FROM tblArtikelVarianten v LEFT JOIN tblArtikel a ON a.ArtikelIdent = v.ArtikelIdent LEFT JOIN tblLieferanten l ON l.LieferantenIdent = v.LieferantenIdent
  LEFT JOIN tblMe m ON m.MeIdent = udf_MeDirekt(v.ArtikelIdent, 'EK')
 WHERE v.ArtikelIdent = p_ArtikelIdent AND IFNULL(v.DelFlag, 0) = 0 AND IFNULL(v.DelFlagArtikelIdent, 0) = IFNULL(p_DelFlag, 0)
 ORDER BY l.AdressenKurzkennung, v.QualID1$$

-- The variants as a choice list of the customer price (frmKundenpreiseAdresseSng), after "no variant" (0), its first choice
CREATE OR REPLACE PROCEDURE usp_SelectArtikelVariantenMulti_Adresse(p_ArtikelIdent INT)
SELECT * FROM (SELECT 0 AS ArtikelvariantenIdent, p_ArtikelIdent AS ArtikelIdent, 0 AS LieferantenIdent, NULL AS QualID1, 0 AS Sperre
 UNION ALL SELECT ArtikelvariantenIdent, ArtikelIdent, LieferantenIdent, QualID1, Sperre FROM tblArtikelVarianten
 WHERE ArtikelIdent = p_ArtikelIdent AND IFNULL(DelFlag, 0) = 0 AND IFNULL(DelFlagArtikelIdent, 0) = 0) x ORDER BY ArtikelvariantenIdent > 0, QualID1$$

-- Stock positions of an article with their exceptions (count and value)
CREATE OR REPLACE PROCEDURE usp_SelectLagerMulti(p_ArtikelIdent INT)
SELECT g.LagerIdent, g.ArtikelIdent, g.ArtikelvariantenIdent, v.LieferantenIdent, v.QualID1, g.QualID2, g.LID1, g.LID2, g.LID3, g.LID4, g.LID5,
  g.LagerMeIdent, m.MeBezeichnungKurz AS LagerMe, g.LagerBestand, x.AusnahmeWert, x.AusnahmeAnzahl, g.Sperre
 FROM tblLager g LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = g.ArtikelvariantenIdent LEFT JOIN tblMe m ON m.MeIdent = g.LagerMeIdent
  LEFT JOIN (SELECT LagerIdent, SUM(LagerWert) AS AusnahmeWert, COUNT(*) AS AusnahmeAnzahl FROM tblLagerAusnahmen WHERE IFNULL(DelFlag, 0) = 0
   GROUP BY LagerIdent) x ON x.LagerIdent = g.LagerIdent
 WHERE g.ArtikelIdent = p_ArtikelIdent AND IFNULL(g.DelFlag, 0) = 0 ORDER BY v.QualID1, g.QualID2, g.LID1, g.LID2, g.LID3, g.LID4, g.LID5$$

CREATE OR REPLACE PROCEDURE usp_SelectLagerAusnahmenMulti(p_ArtikelIdent INT)
SELECT x.LagerAusnahmeIdent, x.LagerIdent, x.Gruppe, x.BuchungsIdent, x.Datum1, x.Datum2, x.LagerWert
 FROM tblLagerAusnahmen x JOIN tblLager g ON g.LagerIdent = x.LagerIdent
 WHERE g.ArtikelIdent = p_ArtikelIdent AND IFNULL(x.DelFlag, 0) = 0 ORDER BY x.LagerIdent, x.Datum1$$

-- Customer prices of an article; Grouped*: the customer as the card's group list shows it
CREATE OR REPLACE PROCEDURE usp_SelectKundenPreiseMultiArtikel(p_ArtikelIdent INT)
SELECT k.KundenPreisIdent, k.AdressenIdent, a.AdressenNummer AS Adressennummer, k.ArtikelIdent, r.Artikelnummer AS ArtikelNummer,
  k.ArtikelvariantenIdent, IFNULL(v.QualID1, k.QualID1) AS QualID1, k.QualID2, k.MengeBis, udf_MengeBisString(k.MengeBis) AS MengeBisString,
  m.MeBezeichnungKurz AS ME, k.Kundenpreis AS KundenPreis, k.GueltigVon, k.GueltigBis, k.Sperre, udf_Aktiv(k.GueltigVon, k.GueltigBis, k.Sperre) AS Aktiv,
  TRIM(CONCAT(IFNULL(a.Adresse, ''), ' ', IFNULL(a.Adresse2, ''), ' - ', IFNULL(a.AdressenNummer, ''))) AS GroupedBezeichnung,
  TRIM(CONCAT(IFNULL(a.AdressenNummer, ''), ' - ', IFNULL(a.Adresse, ''), ' ', IFNULL(a.Adresse2, ''))) AS GroupedNummer
 FROM tblKundenPreise k LEFT JOIN tblAdressen a ON a.AdressenIdent = k.AdressenIdent LEFT JOIN tblArtikel r ON r.ArtikelIdent = k.ArtikelIdent
  LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = k.ArtikelvariantenIdent LEFT JOIN tblMe m ON m.MeIdent = k.MEIdent
 WHERE k.ArtikelIdent = p_ArtikelIdent AND IFNULL(k.DelFlagArtikelIdent, 0) = 0 AND IFNULL(k.DelFlagAdressenIdent, 0) = 0
 ORDER BY k.AdressenIdent, MengeBisString, QualID1, k.QualID2, k.Kundenpreis, k.GueltigVon, k.GueltigBis$$

-- Standard prices, special prices and discounts of an article (tabs of the card); Aktiv: valid today; Me: the unit as the
-- dialogs sort these lists after a save
CREATE OR REPLACE PROCEDURE usp_SelectArtikelPreiseStdMulti(p_ArtikelIdent INT)
SELECT p.ArtikelPreisStdIdent, p.ArtikelIdent, p.ArtikelvariantenIdent, v.QualID1, p.MEIdent, m.MeBezeichnungKurz AS Me, p.VKPreisNetto,
  p.GueltigVon, p.GueltigBis, p.Sperre, udf_Aktiv(p.GueltigVon, p.GueltigBis, p.Sperre) AS Aktiv
 FROM tblArtikelPreiseStd p LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = p.ArtikelvariantenIdent LEFT JOIN tblMe m ON m.MeIdent = p.MEIdent
 WHERE p.ArtikelIdent = p_ArtikelIdent AND IFNULL(p.DelFlag, 0) = 0 ORDER BY Me, v.QualID1, p.GueltigVon, p.GueltigBis$$

CREATE OR REPLACE PROCEDURE usp_SelectArtikelPreiseMulti(p_ArtikelIdent INT)
SELECT p.ArtikelPreisIdent, p.ArtikelIdent, p.ArtikelvariantenIdent, v.QualID1, p.QualID2, p.MengeBis, udf_MengeBisString(p.MengeBis) AS MengeBisString,
  p.MEIdent, m.MeBezeichnungKurz AS Me, p.ArtikelPreis, p.GueltigVon, p.GueltigBis, p.Sperre, udf_Aktiv(p.GueltigVon, p.GueltigBis, p.Sperre) AS Aktiv
 FROM tblArtikelPreise p LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = p.ArtikelvariantenIdent LEFT JOIN tblMe m ON m.MeIdent = p.MEIdent
 WHERE p.ArtikelIdent = p_ArtikelIdent AND IFNULL(p.DelFlag, 0) = 0 ORDER BY v.QualID1, p.QualID2, Me, MengeBisString, p.GueltigVon, p.GueltigBis$$

CREATE OR REPLACE PROCEDURE usp_SelectArtikelRabatteMulti(p_ArtikelIdent INT)
SELECT r.ArtikelRabattIdent, r.ArtikelIdent, r.ArtikelvariantenIdent, v.QualID1, r.MengeBis, udf_MengeBisString(r.MengeBis) AS MengeBisString,
  r.MEIdent AS MeIdent, m.MeBezeichnungKurz AS Me, r.ArtikelRabatt, r.GueltigVon, r.GueltigBis, r.Sperre,
  udf_Aktiv(r.GueltigVon, r.GueltigBis, r.Sperre) AS Aktiv
 FROM tblArtikelRabatte r LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = r.ArtikelvariantenIdent LEFT JOIN tblMe m ON m.MeIdent = r.MEIdent
 WHERE r.ArtikelIdent = p_ArtikelIdent AND IFNULL(r.DelFlag, 0) = 0 ORDER BY v.QualID1, Me, MengeBisString, r.GueltigVon, r.GueltigBis$$

-- Units of an article (tab Einheiten, written back through SqlCommandBuilder)
CREATE OR REPLACE PROCEDURE usp_SelectMeStaffelMulti(p_ArtikelIdent INT)
SELECT ArtikelIdent, MeIdent, DelFlag, Position, SRFGruppe, SRF, Anzahl, AnzahlMeIdent, AnzahlMeIdentPro, Gewicht, GewichtMeIdent, Volumen,
  VolumenMeIdent, Flaeche, FlaecheMeIdent, VKMe, EKMe, BasisMe, LagerMe
 FROM tblMeStaffel WHERE ArtikelIdent = p_ArtikelIdent AND IFNULL(DelFlag, 0) = 0 ORDER BY Position, MeIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewMeStaffel(p_ArtikelIdent INT, p_MeIdent SMALLINT, p_Position SMALLINT, p_DelFlag TINYINT(1),
  p_SRFGruppe TINYINT UNSIGNED, p_SRF TINYINT UNSIGNED, p_Anzahl DECIMAL(18,3), p_AnzahlMeIdent SMALLINT, p_AnzahlMeIdentPro SMALLINT,
  p_Gewicht DECIMAL(18,3), p_GewichtMeIdent SMALLINT, p_Volumen DECIMAL(18,3), p_VolumenMeIdent SMALLINT, p_Flaeche DECIMAL(18,3),
  p_FlaecheMeIdent SMALLINT, p_VKMe TINYINT(1), p_EKMe TINYINT(1), p_BasisMe TINYINT(1), p_LagerMe TINYINT(1))
INSERT INTO tblMeStaffel (ArtikelIdent, MeIdent, Position, DelFlag, SRFGruppe, SRF, Anzahl, AnzahlMeIdent, AnzahlMeIdentPro, Gewicht, GewichtMeIdent,
  Volumen, VolumenMeIdent, Flaeche, FlaecheMeIdent, VKMe, EKMe, BasisMe, LagerMe)
VALUES (p_ArtikelIdent, p_MeIdent, p_Position, IFNULL(p_DelFlag, 0), p_SRFGruppe, p_SRF, p_Anzahl, p_AnzahlMeIdent, p_AnzahlMeIdentPro, p_Gewicht,
  p_GewichtMeIdent, p_Volumen, p_VolumenMeIdent, p_Flaeche, p_FlaecheMeIdent, IFNULL(p_VKMe, 0), IFNULL(p_EKMe, 0), IFNULL(p_BasisMe, 0),
  IFNULL(p_LagerMe, 0))$$

-- A price or discount belongs to a variant of its own article: a variant of another article (a copy's source,
-- frmArtikelDuplizieren) stands for the same supplier and QualID1 among the article's own variants, where there is one.
CREATE OR REPLACE FUNCTION udf_VarianteDesArtikels(p_ArtikelIdent INT, p_ArtikelvariantenIdent INT) RETURNS INT READS SQL DATA
RETURN IFNULL((SELECT MAX(n.ArtikelvariantenIdent) FROM tblArtikelVarianten o JOIN tblArtikelVarianten n ON n.ArtikelIdent = p_ArtikelIdent
  AND n.LieferantenIdent <=> o.LieferantenIdent AND n.QualID1 <=> o.QualID1 AND IFNULL(n.DelFlag, 0) = 0
  WHERE o.ArtikelvariantenIdent = p_ArtikelvariantenIdent AND o.ArtikelIdent <> p_ArtikelIdent), p_ArtikelvariantenIdent)$$

-- Prices, discounts, variants, stock positions: one row each (the dialogs of the card) and their inserts
CREATE OR REPLACE PROCEDURE usp_SelectArtikelPreiseStdSng(p_ArtikelPreisStdIdent INT)
SELECT ArtikelPreisStdIdent, DelFlag, ArtikelIdent, ArtikelvariantenIdent, VKPreisNetto, MEIdent, GueltigVon, GueltigBis, Sperre, Bemerkung
 FROM tblArtikelPreiseStd WHERE ArtikelPreisStdIdent = p_ArtikelPreisStdIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewArtikelPreiseStd(p_ArtikelIdent INT, p_ArtikelvariantenIdent INT, p_VKPreisNetto DECIMAL(19,4),
  p_MEIdent SMALLINT, p_GueltigVon DATETIME(3), p_GueltigBis DATETIME(3), p_Sperre TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblArtikelPreiseStd (DelFlag, ArtikelIdent, ArtikelvariantenIdent, VKPreisNetto, MEIdent, GueltigVon, GueltigBis, Sperre, Bemerkung)
  VALUES (0, p_ArtikelIdent, udf_VarianteDesArtikels(p_ArtikelIdent, p_ArtikelvariantenIdent), p_VKPreisNetto, p_MEIdent, p_GueltigVon, p_GueltigBis, IFNULL(p_Sperre, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectArtikelPreiseSng(p_ArtikelPreisIdent INT)
SELECT ArtikelPreisIdent, DelFlag, ArtikelIdent, ArtikelvariantenIdent, QualID2, MengeBis, MEIdent, ArtikelPreis, GueltigVon, GueltigBis, Sperre, Bemerkung
 FROM tblArtikelPreise WHERE ArtikelPreisIdent = p_ArtikelPreisIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewArtikelPreise(p_ArtikelIdent INT, p_ArtikelvariantenIdent INT, p_QualID2 VARCHAR(10),
  p_MengeBis DECIMAL(18,3), p_MEIdent SMALLINT, p_ArtikelPreis DECIMAL(19,4), p_GueltigVon DATETIME(3), p_GueltigBis DATETIME(3),
  p_Sperre TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblArtikelPreise (DelFlag, ArtikelIdent, ArtikelvariantenIdent, QualID2, MengeBis, MEIdent, ArtikelPreis, GueltigVon, GueltigBis, Sperre, Bemerkung)
  VALUES (0, p_ArtikelIdent, udf_VarianteDesArtikels(p_ArtikelIdent, p_ArtikelvariantenIdent), p_QualID2, p_MengeBis, p_MEIdent, p_ArtikelPreis, p_GueltigVon, p_GueltigBis,
    IFNULL(p_Sperre, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectArtikelRabatteSng(p_ArtikelRabattIdent INT)
SELECT ArtikelRabattIdent, DelFlag, ArtikelIdent, ArtikelvariantenIdent, MengeBis, MEIdent, ArtikelRabatt, GueltigVon, GueltigBis, Sperre, Bemerkung
 FROM tblArtikelRabatte WHERE ArtikelRabattIdent = p_ArtikelRabattIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewArtikelRabatte(p_ArtikelIdent INT, p_ArtikelvariantenIdent INT, p_MengeBis DECIMAL(18,3),
  p_MEIdent SMALLINT, p_Artikelrabatt DECIMAL(19,4), p_GueltigVon DATETIME(3), p_GueltigBis DATETIME(3), p_Sperre TINYINT(1), p_Bemerkung LONGTEXT,
  OUT p_identity INT)
BEGIN
  INSERT INTO tblArtikelRabatte (DelFlag, ArtikelIdent, ArtikelvariantenIdent, MengeBis, MEIdent, ArtikelRabatt, GueltigVon, GueltigBis, Sperre, Bemerkung)
  VALUES (0, p_ArtikelIdent, udf_VarianteDesArtikels(p_ArtikelIdent, p_ArtikelvariantenIdent), p_MengeBis, p_MEIdent, p_Artikelrabatt, p_GueltigVon, p_GueltigBis, IFNULL(p_Sperre, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectArtikelVariantenSng(p_ArtikelVariantenIdent INT)
SELECT ArtikelvariantenIdent, DelFlag, DelFlagArtikelIdent, DelFlagLieferantenIdent, ArtikelIdent, LieferantenIdent, QualID1, MeAlle, ArtNrLieferant,
  EAN, PreisEKNetto, PreisVKNetto, MindestBestellMenge, MaximalBestellMenge, MindestBestand, Favorit, Lieferzeit, Sperre, Bemerkung
 FROM tblArtikelVarianten WHERE ArtikelvariantenIdent = p_ArtikelVariantenIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewArtikelVarianten(p_ArtikelIdent INT, p_LieferantenIdent INT, p_QualID1 VARCHAR(10), p_MeAlle VARCHAR(6),
  p_ArtNrLieferant VARCHAR(30), p_EAN VARCHAR(13), p_PreisEKNetto DECIMAL(19,4), p_PreisVKNetto DECIMAL(19,4), p_MindestBestellMenge DECIMAL(18,3),
  p_MaximalBestellMenge DECIMAL(18,3), p_MindestBestand DECIMAL(18,3), p_Favorit TINYINT(1), p_Lieferzeit SMALLINT, p_Sperre TINYINT(1),
  p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblArtikelVarianten (DelFlag, DelFlagArtikelIdent, DelFlagLieferantenIdent, ArtikelIdent, LieferantenIdent, QualID1, MeAlle, ArtNrLieferant,
    EAN, PreisEKNetto, PreisVKNetto, MindestBestellMenge, MaximalBestellMenge, MindestBestand, Favorit, Lieferzeit, Sperre, Bemerkung)
  VALUES (0, 0, 0, p_ArtikelIdent, p_LieferantenIdent, p_QualID1, p_MeAlle, p_ArtNrLieferant, p_EAN, p_PreisEKNetto, p_PreisVKNetto,
    p_MindestBestellMenge, p_MaximalBestellMenge, p_MindestBestand, IFNULL(p_Favorit, 0), p_Lieferzeit, IFNULL(p_Sperre, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectLagerSng(p_LagerIdent INT)
SELECT LagerIdent, DelFlag, ArtikelIdent, ArtikelvariantenIdent, QualID2, LID1, LID2, LID3, LID4, LID5, LagerMeIdent, LagerBestand, Sperre, Bemerkung
 FROM tblLager WHERE LagerIdent = p_LagerIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewLager(p_ArtikelvariantenIdent INT, p_ArtikelIdent INT, p_QualID2 VARCHAR(10), p_LID1 VARCHAR(10),
  p_LID2 VARCHAR(10), p_LID3 VARCHAR(10), p_LID4 VARCHAR(10), p_LID5 VARCHAR(10), p_LagerMeIdent SMALLINT, p_LagerBestand DECIMAL(18,3),
  p_Sperre TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblLager (DelFlag, ArtikelIdent, ArtikelvariantenIdent, QualID2, LID1, LID2, LID3, LID4, LID5, LagerMeIdent, LagerBestand, Sperre, Bemerkung)
  VALUES (0, p_ArtikelIdent, p_ArtikelvariantenIdent, p_QualID2, p_LID1, p_LID2, p_LID3, p_LID4, p_LID5, p_LagerMeIdent, IFNULL(p_LagerBestand, 0),
    IFNULL(p_Sperre, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

-- A stock position that a document line opens (frmBuchungsDetailsSng)
CREATE OR REPLACE PROCEDURE usp_IdentityNewLagerBuchungen(p_ArtikelvariantenIdent INT, p_ArtikelIdent INT, p_LID1 VARCHAR(10),
  p_LagerMeIdent SMALLINT, p_LagerBestand DECIMAL(18,3), OUT p_identity INT)
CALL usp_IdentityNewLager(p_ArtikelvariantenIdent, p_ArtikelIdent, NULL, p_LID1, NULL, NULL, NULL, NULL, p_LagerMeIdent, p_LagerBestand, 0, NULL,
  p_identity)$$

-- Quick entry from a document line (frmArtikelQuickSng): the rows it edits, and a new article with one variant, one stock
-- position and one standard price, all in the unit p_MeIdent
CREATE OR REPLACE PROCEDURE usp_SelectArtikel_ArtikelQuickSng(p_ArtikelIdent INT) CALL usp_SelectArtikelSng(p_ArtikelIdent, 0)$$
CREATE OR REPLACE PROCEDURE usp_SelectArtikel_LagerQuickSng(p_LagerIdent INT) CALL usp_SelectLagerSng(p_LagerIdent)$$
CREATE OR REPLACE PROCEDURE usp_SelectArtikel_VariantenQuickSng(p_ArtikelvariantenIdent INT) CALL usp_SelectArtikelVariantenSng(p_ArtikelvariantenIdent)$$
CREATE OR REPLACE PROCEDURE usp_SelectArtikel_PreiseStdQuickSng(p_ArtikelPreisStdIdent INT) CALL usp_SelectArtikelPreiseStdSng(p_ArtikelPreisStdIdent)$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewArtikelQuick(p_Artikelnummer VARCHAR(30), p_MatchCode VARCHAR(30), p_WarengruppenIdent SMALLINT,
  p_Artikelbezeichnung1 VARCHAR(70), p_Artikelbezeichnung2 VARCHAR(70), p_Serienbezeichnung VARCHAR(50), p_MeIdent SMALLINT, p_Beschreibung LONGTEXT,
  p_Bemerkung LONGTEXT, p_MeStaffelAktiv TINYINT(1), p_LieferantenIdent INT, p_QualID1 VARCHAR(10), p_QualID2 VARCHAR(10),
  p_VKPreisNetto DECIMAL(19,4), p_PreisEKNetto DECIMAL(19,4), p_LagerBestand DECIMAL(18,3), p_Autobestellung TINYINT(1),
  p_AutoBestandsanpassung TINYINT(1), p_BuchungUnterbestand TINYINT(1), p_Lagerhaltig TINYINT(1), p_Provision TINYINT(1), p_Skonto TINYINT(1),
  p_Artikelrabatt TINYINT(1), p_UmsatzsteuerNummer TINYINT UNSIGNED, OUT p_identityArtikel INT, OUT p_identityLager INT, OUT p_identityPreis INT, OUT p_identityVariante INT)
BEGIN
  INSERT INTO tblArtikel (DelFlag, Artikelnummer, Matchcode, WarenGruppenIdent, Artikelbezeichnung1, Artikelbezeichnung2, Serienbezeichnung,
    Beschreibung, Bemerkung, VKMeIdent, EKMeIdent, LagerMeIdent, MeStaffelAktiv, AutoBestellung, AutoBestandsanpassung, BuchungUnterbestand,
    Lagerhaltig, Provision, Skonto, Artikelrabatt, UmsatzsteuerNummer)
  VALUES (0, p_Artikelnummer, p_MatchCode, p_WarengruppenIdent, p_Artikelbezeichnung1, p_Artikelbezeichnung2, p_Serienbezeichnung, p_Beschreibung,
    p_Bemerkung, p_MeIdent, p_MeIdent, p_MeIdent, IFNULL(p_MeStaffelAktiv, 0), IFNULL(p_Autobestellung, 0), IFNULL(p_AutoBestandsanpassung, 0),
    IFNULL(p_BuchungUnterbestand, 0), IFNULL(p_Lagerhaltig, 0), IFNULL(p_Provision, 0), IFNULL(p_Skonto, 0), IFNULL(p_Artikelrabatt, 0),
    p_UmsatzsteuerNummer);
  SET p_identityArtikel = LAST_INSERT_ID();
  CALL usp_IdentityNewArtikelVarianten(p_identityArtikel, p_LieferantenIdent, p_QualID1, NULL, NULL, NULL, p_PreisEKNetto, p_VKPreisNetto, NULL,
    NULL, NULL, 1, NULL, 0, NULL, p_identityVariante);
  CALL usp_IdentityNewLager(p_identityVariante, p_identityArtikel, p_QualID2, NULL, NULL, NULL, NULL, NULL, p_MeIdent, p_LagerBestand, 0, NULL,
    p_identityLager);
  CALL usp_IdentityNewArtikelPreiseStd(p_identityArtikel, p_identityVariante, p_VKPreisNetto, p_MeIdent, NULL, NULL, 0, NULL, p_identityPreis);
END$$

-- Stock reports (repLagerMulti: all positions, repLagerSng: those of one article); columns of ElroNixDataSet.usp_RepLagerMulti
CREATE OR REPLACE PROCEDURE usp_RepLagerArtikel(p_ArtikelIdent INT)
SELECT g.LagerIdent, g.ArtikelIdent, v.QualID1, g.QualID2, m.MeBezeichnungKurz AS LagerMe, g.LID1, g.LID2, g.LID3, g.LID4, g.LID5, g.LagerBestand,
  g.Sperre, a.Artikelnummer AS ArtikelNummer, a.Artikelbezeichnung1, a.Artikelbezeichnung2, a.ArtikelstatusIdent,
  a.WarenGruppenIdent, a.FENBETOIdent, g.LagerMeIdent, v.PreisEKNetto, v.PreisVKNetto, udf_MwstSatz(a.UmsatzsteuerNummer) AS MwSt
 FROM tblLager g JOIN tblArtikel a ON a.ArtikelIdent = g.ArtikelIdent LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = g.ArtikelvariantenIdent
  LEFT JOIN tblMe m ON m.MeIdent = g.LagerMeIdent
 WHERE IFNULL(g.DelFlag, 0) = 0 AND IFNULL(a.DelFlag, 0) = 0 AND (p_ArtikelIdent IS NULL OR g.ArtikelIdent = p_ArtikelIdent)
 ORDER BY a.Artikelnummer, v.QualID1, g.QualID2, g.LID1, g.LID2, g.LID3, g.LID4, g.LID5$$
CREATE OR REPLACE PROCEDURE usp_RepLagerMulti() CALL usp_RepLagerArtikel(NULL)$$
CREATE OR REPLACE PROCEDURE usp_RepLagerSng(p_ArtikelIdent INT) CALL usp_RepLagerArtikel(p_ArtikelIdent)$$

-- Feature bars (FENBETO) --------------------------------------------------------------------------------------------------------
-- Features of a bar and their values for one record (card tab FENBETO-Daten); the value columns stay at positions 4 to 6
-- (Wert, WertMe, WertRTB), which the card reads by index
CREATE OR REPLACE PROCEDURE usp_SelectFENBETOMetaMulti(p_FENBETOIdent SMALLINT)
SELECT FENBETOMerkmalIdent, DelFlag, FENBETOIdent, FENBETOMerkmalNummer, LabelText, LabelAusrichtung, RepLabelText, RepLabelAusrichtung,
  GridLabelText, GridLabelAusrichtung, BoxTyp, BoxTypHeight, BoxTypDefaultWert, BoxTypItemWerte, BoxTypNurItemWerte, AnzahlStellen,
  AnzahlDezimalstellen, NegativWert, MinWert, MaxWert, Lesend, WertAusrichtung, Hilfe, BoxTypMe, BoxTypMeHeight, BoxTypMeDefaultWert,
  BoxTypMeItemWerte, BoxTypMeNurItemWerte, LesendMe, WertAusrichtungMe, HilfeMe, SRF, Sperre, AnzeigeDC, AnzeigeDCSML, Bemerkung
 FROM tblFENBETOMeta WHERE FENBETOIdent = p_FENBETOIdent AND IFNULL(DelFlag, 0) = 0 AND IFNULL(Sperre, 0) = 0
 ORDER BY SRF, FENBETOMerkmalNummer$$

CREATE OR REPLACE PROCEDURE usp_SelectFENBETODataMulti(p_FENBETODataIdent INT, p_FENBETOIdent SMALLINT, p_DatenQuelle TINYINT UNSIGNED)
SELECT FENBETODataIdent, DatenQuelle, FENBETOMerkmalIdent, FENBETOIdent, Wert, WertMe, WertRTB, DelFlag FROM tblFENBETOData
 WHERE FENBETODataIdent = p_FENBETODataIdent AND DatenQuelle = p_DatenQuelle AND FENBETOIdent = p_FENBETOIdent ORDER BY FENBETOMerkmalIdent$$

CREATE OR REPLACE PROCEDURE usp_SelectFENBETODataSng(p_FENBETODataIdent INT, p_FENBETOIdent SMALLINT, p_FENBETOMerkmalIdent INT)
SELECT FENBETODataIdent, DatenQuelle, FENBETOMerkmalIdent, FENBETOIdent, Wert, WertMe, WertRTB, DelFlag FROM tblFENBETOData
 WHERE FENBETODataIdent = p_FENBETODataIdent AND FENBETOIdent = p_FENBETOIdent AND FENBETOMerkmalIdent = p_FENBETOMerkmalIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewFENBETOData(p_FENBETODataIdent INT, p_FENBETOMerkmalIdent INT, p_DatenQuelle TINYINT UNSIGNED,
  p_DelFlag TINYINT(1), p_FENBETOIdent SMALLINT, p_Wert VARCHAR(4000), p_WertMe VARCHAR(20), p_WertRTB LONGTEXT)
INSERT INTO tblFENBETOData (FENBETODataIdent, DatenQuelle, FENBETOMerkmalIdent, DelFlag, FENBETOIdent, Wert, WertMe, WertRTB)
VALUES (p_FENBETODataIdent, p_DatenQuelle, p_FENBETOMerkmalIdent, IFNULL(p_DelFlag, 0), p_FENBETOIdent, p_Wert, p_WertMe, p_WertRTB)$$

-- The bar itself (its document template and replacement marks, frmBuchungsDetailsSng)
CREATE OR REPLACE PROCEDURE usp_SelectFENBETOSng(p_FENBETOIdent SMALLINT)
SELECT FENBETOIdent, DelFlag, FENBETONummer, Bezeichnung, HauptGruppenIdent, GlobalFENBETO, ErsatzZeichenMerkmal, ErsatzZeichenWert, ErsatzZeichenMe,
  MerkmaleDokument, SRF, Sperre, Bemerkung FROM tblFENBETO WHERE FENBETOIdent = p_FENBETOIdent$$
CREATE OR REPLACE PROCEDURE usp_SelectFENBETOEinstellungenSng(p_FENBETOIdent SMALLINT) CALL usp_SelectFENBETOSng(p_FENBETOIdent)$$

-- The bars and their features in the settings (frmEinstellungen, tab FENBETO): those after the ident given, deleted or not;
-- only the columns of its grids (the stored grid layout is restored before the data is bound)
CREATE OR REPLACE PROCEDURE usp_SelectFENBETOEinstellungenMulti(p_FENBETOIdentLast INT, p_DelFlag TINYINT(1))
SELECT f.FENBETOIdent, f.FENBETONummer, f.Bezeichnung, h.Hauptgruppe AS HauptGruppe, f.GlobalFENBETO, f.Sperre
 FROM tblFENBETO f LEFT JOIN tblFENBETOHauptgruppen h ON h.FENBETOHauptgruppenIdent = f.HauptGruppenIdent
 WHERE f.FENBETOIdent > IFNULL(p_FENBETOIdentLast, 0) AND IFNULL(f.DelFlag, 0) = IFNULL(p_DelFlag, 0) ORDER BY f.HauptGruppenIdent, f.SRF, f.FENBETONummer$$

CREATE OR REPLACE PROCEDURE usp_SelectFENBETOEinstellungenDetailsMulti(p_FENBETOMerkmalIdentlast INT, p_DelFlag TINYINT(1))
SELECT m.FENBETOMerkmalIdent, m.FENBETOIdent, m.FENBETOMerkmalNummer, m.LabelText, b.BoxTyp, m.AnzeigeDC, m.Sperre, m.SRF
 FROM tblFENBETOMeta m LEFT JOIN tblFENBETOBoxTypen b ON b.FENBETOBoxTypenIdent = m.BoxTyp
 WHERE m.FENBETOMerkmalIdent > IFNULL(p_FENBETOMerkmalIdentlast, 0) AND IFNULL(m.DelFlag, 0) = IFNULL(p_DelFlag, 0)
 ORDER BY m.FENBETOIdent, m.SRF, m.FENBETOMerkmalNummer$$

CREATE OR REPLACE PROCEDURE usp_SelectFENBETOEinstellungenDetailsSng(p_FENBETOMerkmalIdent INT)
SELECT FENBETOMerkmalIdent, DelFlag, FENBETOIdent, FENBETOMerkmalNummer, LabelText, LabelAusrichtung, RepLabelText, RepLabelAusrichtung,
  GridLabelText, GridLabelAusrichtung, BoxTyp, BoxTypHeight, BoxTypDefaultWert, BoxTypItemWerte, BoxTypNurItemWerte, AnzahlStellen,
  AnzahlDezimalstellen, NegativWert, MinWert, MaxWert, Lesend, WertAusrichtung, Hilfe, BoxTypMe, BoxTypMeHeight, BoxTypMeDefaultWert,
  BoxTypMeItemWerte, BoxTypMeNurItemWerte, LesendMe, WertAusrichtungMe, HilfeMe, SRF, Sperre, AnzeigeDC, AnzeigeDCSML, Bemerkung
 FROM tblFENBETOMeta WHERE FENBETOMerkmalIdent = p_FENBETOMerkmalIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewFENBETO(p_FENBETONummer VARCHAR(15), p_Bezeichnung VARCHAR(70), p_HauptGruppenIdent TINYINT UNSIGNED,
  p_GlobalFENBETO TINYINT(1), p_ErsatzZeichenMerkmal VARCHAR(20), p_ErsatzZeichenWert VARCHAR(10), p_ErsatzZeichenMe VARCHAR(10),
  p_SRF TINYINT UNSIGNED, p_Sperre TINYINT(1), p_Bemerkung LONGTEXT, p_MerkmaleDokument LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblFENBETO (DelFlag, FENBETONummer, Bezeichnung, HauptGruppenIdent, GlobalFENBETO, ErsatzZeichenMerkmal, ErsatzZeichenWert,
    ErsatzZeichenMe, SRF, Sperre, Bemerkung, MerkmaleDokument)
  VALUES (0, p_FENBETONummer, p_Bezeichnung, p_HauptGruppenIdent, IFNULL(p_GlobalFENBETO, 0), p_ErsatzZeichenMerkmal, p_ErsatzZeichenWert,
    p_ErsatzZeichenMe, p_SRF, IFNULL(p_Sperre, 0), p_Bemerkung, p_MerkmaleDokument);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewFENBETOMeta(p_FENBETOIdent SMALLINT, p_FENBETOMerkmalNummer VARCHAR(3), p_LabelText VARCHAR(40),
  p_LabelAusrichtung TINYINT UNSIGNED, p_RepLabelText VARCHAR(40), p_RepLabelAusrichtung TINYINT UNSIGNED, p_GridLabelText VARCHAR(40),
  p_GridLabelAusrichtung TINYINT UNSIGNED, p_BoxTyp TINYINT UNSIGNED, p_BoxTypHeight SMALLINT, p_BoxTypDefaultWert VARCHAR(50),
  p_BoxTypItemWerte LONGTEXT, p_BoxTypNurItemWerte TINYINT(1), p_AnzahlStellen TINYINT UNSIGNED, p_AnzahlDezimalstellen TINYINT UNSIGNED,
  p_NegativWert TINYINT(1), p_MinWert VARCHAR(50), p_MaxWert VARCHAR(50), p_Lesend TINYINT(1), p_WertAusrichtung TINYINT UNSIGNED,
  p_Hilfe VARCHAR(2000), p_BoxTypMe TINYINT UNSIGNED, p_BoxTypMeHeight SMALLINT, p_BoxTypMeDefaultWert VARCHAR(50), p_BoxTypMeItemWerte LONGTEXT,
  p_BoxTypMeNurItemWerte TINYINT(1), p_LesendMe TINYINT(1), p_WertAusrichtungMe TINYINT UNSIGNED, p_HilfeMe VARCHAR(2000), p_SRF TINYINT UNSIGNED,
  p_Sperre TINYINT(1), p_AnzeigeDC TINYINT(1), p_AnzeigeDCSML TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblFENBETOMeta (DelFlag, FENBETOIdent, FENBETOMerkmalNummer, LabelText, LabelAusrichtung, RepLabelText, RepLabelAusrichtung, GridLabelText,
    GridLabelAusrichtung, BoxTyp, BoxTypHeight, BoxTypDefaultWert, BoxTypItemWerte, BoxTypNurItemWerte, AnzahlStellen, AnzahlDezimalstellen, NegativWert,
    MinWert, MaxWert, Lesend, WertAusrichtung, Hilfe, BoxTypMe, BoxTypMeHeight, BoxTypMeDefaultWert, BoxTypMeItemWerte, BoxTypMeNurItemWerte, LesendMe,
    WertAusrichtungMe, HilfeMe, SRF, Sperre, AnzeigeDC, AnzeigeDCSML, Bemerkung)
  VALUES (0, p_FENBETOIdent, p_FENBETOMerkmalNummer, p_LabelText, p_LabelAusrichtung, p_RepLabelText, p_RepLabelAusrichtung, p_GridLabelText,
    p_GridLabelAusrichtung, p_BoxTyp, p_BoxTypHeight, p_BoxTypDefaultWert, p_BoxTypItemWerte, IFNULL(p_BoxTypNurItemWerte, 0), p_AnzahlStellen,
    p_AnzahlDezimalstellen, IFNULL(p_NegativWert, 0), p_MinWert, p_MaxWert, IFNULL(p_Lesend, 0), p_WertAusrichtung, p_Hilfe, p_BoxTypMe,
    p_BoxTypMeHeight, p_BoxTypMeDefaultWert, p_BoxTypMeItemWerte, IFNULL(p_BoxTypMeNurItemWerte, 0), IFNULL(p_LesendMe, 0), p_WertAusrichtungMe,
    p_HilfeMe, p_SRF, IFNULL(p_Sperre, 0), IFNULL(p_AnzeigeDC, 0), IFNULL(p_AnzeigeDCSML, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

DELIMITER ;

-- Fixed rows. Ident 0 is the empty choice ('---') that the choice lists show first and the code tests for (SelectedValue > 0,
-- RabattartIdent > 0, status ident = list position).
SET SESSION sql_mode = CONCAT_WS(',', NULLIF(@@sql_mode, ''), 'NO_AUTO_VALUE_ON_ZERO');
-- Colours of the article overview: Aktiv green, Temporär gesperrt yellow, Gesperrt red
INSERT INTO tblArtikelstatus (ArtikelstatusIdent, Artikelstatus, Status, SRF) VALUES
  (0, '---', '', 0), (1, 'Aktiv', 'Aktiv', 1), (2, 'Temporär gesperrt', 'Temporär', 2), (3, 'Gesperrt', 'Gesperrt', 3);
INSERT INTO tblRabattArten (RabattartIdent, Rabattart, SRF) VALUES (0, '---', 0), (1, 'Prozent', 1), (2, 'Betrag', 2);
INSERT INTO tblRabattBasen (RabattBasisIdent, RabattBasis, SRF) VALUES (0, '---', 0), (1, 'Menge', 1), (2, 'Preis', 2), (3, 'Umsatz', 3);
INSERT INTO tblRabattVerfahren (RabattVerfahrenIdent, RabattVerfahren, RabattVerfahrenKK, SRF) VALUES
  (0, '---', '', 0), (1, 'Gesamtstaffel', 'GES', 1), (2, 'Stufenstaffel', 'STU', 2);
-- Ways of pricing a document line: found by usp_CompVKPreisErmittlung (KK), or set by hand in frmBuchungsDetailsSng (12-15)
INSERT INTO tblPEGruppen (PEGruppenIdent, PEGruppe, PEGruppenKK, SRF) VALUES
  (0, '---', '', 0), (1, 'Standardpreis', 'STD', 1), (2, 'Sonderpreis', 'SOP', 2), (3, 'Kundenpreis', 'KNP', 3), (5, 'Artikelrabatt', 'ARR', 5),
  (12, 'Rabatt manuell', 'MRA', 12), (13, 'Einzelpreis manuell', 'MEP', 13), (14, 'Gesamtpreis manuell', 'MGP', 14),
  (15, 'Standardpreis manuell', 'MSP', 15);
INSERT INTO tblFENBETOHauptgruppen (FENBETOHauptgruppenIdent, Hauptgruppe, SRF) VALUES
  (0, '---', 0), (1, 'Adressen', 1), (2, 'Artikel', 2), (3, 'Lieferanten', 3);
-- Input kinds of a feature as the card builds them (frmArtikelSng.6)
INSERT INTO tblFENBETOBoxTypen (FENBETOBoxTypenIdent, BoxTyp) VALUES
  (0, '---'), (1, 'Text'), (2, 'Auswahlliste'), (3, 'Numerisch'), (5, 'Formatierter Text'), (7, 'Mehrzeiliger Text'), (8, 'Datum'), (9, 'Ja/Nein');
INSERT INTO tblAusrichtungen (AusrichtungsIdent, Ausrichtung) VALUES (0, '---'), (1, 'Links'), (2, 'Rechts'), (3, 'Zentriert');
-- No feature bar: the first choice of every bar list (usp_SelectFENBETO...Option)
INSERT INTO tblFENBETO (FENBETOIdent, DelFlag, FENBETONummer, Bezeichnung, HauptGruppenIdent, GlobalFENBETO, SRF, Sperre) VALUES
  (0, 0, '', '---', 0, 0, 0, 0);
-- The empty choice of the card's product-group, unit and VAT lists, which select their first row (frmArtikelSng.10); units
-- ident 0 count as none chosen (cbVKMe.SelectedValue = 0). MeGruppe '' keeps it in the unit lists that hide 'Sonstige'.
INSERT IGNORE INTO tblWarenGruppen (WarenGruppenIdent, DelFlag, WarenGruppe, SRF, Sperre) VALUES (0, 0, '---', 0, 0);
INSERT IGNORE INTO tblMe (MeIdent, DelFlag, MeBezeichnungKurz, MeBezeichnung, MeGruppe, SRF, Sperre) VALUES (0, 0, '---', '---', '', 0, 0);
INSERT IGNORE INTO tblUmsatzsteuer (UmsatzsteuerIdent, DelFlag, UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, SRF, Sperre) VALUES (0, 0, 0, 0, '---', 0, 0);
