-- ElroNix database: the tables (MariaDB, see the README, The database). Names and columns as the code reads and writes them.
-- Columns stay nullable (the DataTables take AllowDBNull from here); yes/no columns default to 0.
-- The Dat* columns of each table: DatenAnlageAm, DatenAnlageVon, DatenAnpassungAm, DatenAnpassungVon.
ALTER DATABASE CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;

-- Users, licence, rights, settings
CREATE TABLE tblAnwenderLizenzen (
  AnwenderLizenzenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  InstallationsDatum DATETIME(3), DemoEndedatum DATETIME(3), DemoExtension TINYINT UNSIGNED, ResetNr TINYINT UNSIGNED,
  KeyInformation VARCHAR(12));

CREATE TABLE tblAnwenderDetails (
  AnwenderdetailsIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0,
  LogInName VARCHAR(20), Passwort VARCHAR(32), NewPWAfterReset TINYINT(1) DEFAULT 0, MultiLogIn TINYINT(1) DEFAULT 0,
  LogInAktiv TINYINT(1) DEFAULT 0, LogInSperre TINYINT(1) DEFAULT 0, LetzterLogIn DATETIME(3), LogInAktivCurrentTime DATETIME(3),
  ZugriffsrechteUmkehr TINYINT(1) DEFAULT 0, Sperre TINYINT(1) DEFAULT 0, ZRAnwenderVerweis SMALLINT,
  AnredeIdent TINYINT UNSIGNED, BerufsbezeichnungsIdent SMALLINT, TitelIdent TINYINT UNSIGNED, Nachname VARCHAR(50), Vorname VARCHAR(50),
  Abteilung VARCHAR(50), DruckenAbteilung TINYINT(1) DEFAULT 0, Position VARCHAR(50), Funktion VARCHAR(50),
  Telefon VARCHAR(30), TelefonDW VARCHAR(10), Telefon2 VARCHAR(30), Telefon2DW VARCHAR(10), MobilTelefon VARCHAR(20),
  FAX VARCHAR(30), FAXDW VARCHAR(10), eMailAdresse VARCHAR(50), BriefanredeIdent TINYINT UNSIGNED, BriefgrussIdent TINYINT UNSIGNED,
  Geburtstag DATETIME(3), Unterschrift LONGTEXT, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblAnwenderZRNamen (
  ZRKennung VARCHAR(15) NOT NULL PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, ZRName VARCHAR(50), ZRNameUG1 VARCHAR(50), ZRNameUG2 VARCHAR(50),
  Beschreibung VARCHAR(500), ZRReadAktiv TINYINT(1) DEFAULT 0, ZRWriteAktiv TINYINT(1) DEFAULT 0, ZRNewAktiv TINYINT(1) DEFAULT 0,
  ZRDeleteAktiv TINYINT(1) DEFAULT 0, ZRExecuteAktiv TINYINT(1) DEFAULT 0, ZRReadStd TINYINT(1) DEFAULT 0, ZRWriteStd TINYINT(1) DEFAULT 0,
  ZRNewStd TINYINT(1) DEFAULT 0, ZRDeleteStd TINYINT(1) DEFAULT 0, ZRExecuteStd TINYINT(1) DEFAULT 0, SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0);

CREATE TABLE tblAnwenderZugriffsrechte (
  AnwenderZRIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AnwenderdetailsIdent SMALLINT, ZRKennung VARCHAR(15),
  Standardwahl TINYINT(1) DEFAULT 0, ZRRead TINYINT(1) DEFAULT 0, ZRWrite TINYINT(1) DEFAULT 0, ZRNew TINYINT(1) DEFAULT 0,
  ZRDelete TINYINT(1) DEFAULT 0, ZRExecute TINYINT(1) DEFAULT 0, ZRDatumVon DATETIME(3), ZRDatumBis DATETIME(3), Sperre TINYINT(1) DEFAULT 0,
  Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

-- Bereich 'A' = user setting (per AnwenderIdent), 'S' = system setting
CREATE TABLE tblSettings (
  SettingsIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, Name VARCHAR(70), AnwenderIdent SMALLINT, Typ VARCHAR(10), Bereich CHAR(1),
  DefaultWert LONGTEXT, Wert LONGTEXT, Sperre TINYINT(1) DEFAULT 0, Aktiv TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  KEY ixSettings (Bereich, AnwenderIdent, Name));

-- Reference tables (Referenztabellen)
CREATE TABLE tblAnreden (
  AnredeIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AnredeKurzbezeichnung VARCHAR(3),
  Anrede VARCHAR(40), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, SperreAPP TINYINT(1) DEFAULT 0, Privatanrede TINYINT(1) DEFAULT 0,
  StdBriefanredeIdent TINYINT UNSIGNED, StdBriefgrussIdent TINYINT UNSIGNED,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblBriefanreden (
  BriefanredeIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, BriefanredeKurzbezeichnung VARCHAR(3),
  Briefanrede VARCHAR(60), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, SperreAPP TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblBriefgruesse (
  BriefgrussIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, BriefgrussKurzbezeichnung VARCHAR(3),
  Briefgruss VARCHAR(60), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, SperreAPP TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblTitel (
  TitelIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, Titel VARCHAR(30),
  SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, SperreAPP TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblBerufsbezeichnungen (
  BerufsbezeichnungsIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, Berufsbezeichnung VARCHAR(30),
  SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblLaender (
  LandIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, LandKurzbezeichnung VARCHAR(3), Land VARCHAR(30),
  Kennung VARCHAR(5), Waehrung VARCHAR(10), Wechselkurs DECIMAL(18,6), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblOrte (
  OrtIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, LandIdent SMALLINT, Postleitzahl VARCHAR(10), Ort VARCHAR(50),
  SRF_Postleitzahl TINYINT UNSIGNED, SRF_Ort TINYINT UNSIGNED, Postfach TINYINT(1) DEFAULT 0, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblAdressArten (
  AdressartIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AdressartKurzbezeichnung VARCHAR(3),
  Adressart VARCHAR(30), AdressenSperre TINYINT(1) DEFAULT 0, LieferantenSperre TINYINT(1) DEFAULT 0, SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblAdressGruppen (
  AdressgruppenIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AdressgruppenKurzbezeichnung VARCHAR(3),
  AdressgruppenBezeichnung VARCHAR(50), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, LieferantenSperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblZustellungsvermerke (
  ZustellungsvermerkIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, Zustellungsvermerk VARCHAR(60), Gruppe VARCHAR(2),
  SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, SperreDokument TINYINT(1) DEFAULT 0, SperreMahnung TINYINT(1) DEFAULT 0,
  SperreBericht TINYINT(1) DEFAULT 0, SperreKorrespondenz TINYINT(1) DEFAULT 0, SperreVersand TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblSkontos (
  SkontoIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, SkontoBezeichnung VARCHAR(100),
  SkontoSatz1 DECIMAL(5,2), SkontoZeitraum1 TINYINT UNSIGNED, SkontoSatz2 DECIMAL(5,2), SkontoZeitraum2 TINYINT UNSIGNED,
  SkontoSatz3 DECIMAL(5,2), SkontoZeitraum3 TINYINT UNSIGNED, SkontoSatz4 DECIMAL(5,2), SkontoZeitraum4 TINYINT UNSIGNED,
  ZahlungsZiel SMALLINT, SumRndKenner TINYINT UNSIGNED, MaskenText VARCHAR(300), RechnungsText VARCHAR(1000), AngebotsText VARCHAR(1000),
  SkontoZusatz VARCHAR(1000), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblUmsatzsteuer (
  UmsatzsteuerIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, UmsatzsteuerNummer TINYINT UNSIGNED,
  UmsatzsteuerSatz DECIMAL(5,2), SatzArt VARCHAR(3), UmsatzsteuerVon DATETIME(3), UmsatzsteuerBis DATETIME(3), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblWarenGruppen (
  WarenGruppenIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, WarenGruppe VARCHAR(40),
  WarengrpRabatt TINYINT(1) DEFAULT 0, WarengrpRabattVon DATETIME(3), WarengrpRabattBis DATETIME(3), WarengrpRabattBasis TINYINT UNSIGNED,
  WarengrpRabattVerfahren TINYINT UNSIGNED, WarengrpRabattArt TINYINT UNSIGNED, SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblMe (
  MeIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, MeBezeichnungKurz VARCHAR(10), MeBezeichnung VARCHAR(30),
  MeGruppe VARCHAR(15), SRFGruppe TINYINT UNSIGNED, BasisMe TINYINT(1) DEFAULT 0, BasisfaktorWert BIGINT, BasisfaktorPotenz SMALLINT,
  BasisMeIdent SMALLINT, SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblJournalTexte (
  JNBuchungstextIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, JNBuchungsText VARCHAR(50),
  JNBuchungsEingangsText TINYINT(1) DEFAULT 0, SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblMahntexte (
  MahntextIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, Mahnbeschreibung VARCHAR(100),
  Mahnstufe TINYINT UNSIGNED, Mahntitel VARCHAR(40), MahntitelKB VARCHAR(10), MahnObertext LONGTEXT, MahnUntertext LONGTEXT,
  Journalausgabe TINYINT(1) DEFAULT 0, Favorit TINYINT(1) DEFAULT 0, Mahnkosten DECIMAL(19,4), TageNeueStufe TINYINT UNSIGNED,
  SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, VersendungsformIdent SMALLINT, SendungsartIdent SMALLINT, VorausverfuegungsIdent SMALLINT,
  Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblBanken (Bankleitzahl VARCHAR(10) NOT NULL PRIMARY KEY, Bankkurzname VARCHAR(50));

-- Fixed choice lists of the program (ident + text)
CREATE TABLE tblAdressstatus (AdressstatusIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, Adressstatus VARCHAR(30), Status VARCHAR(10), SRF TINYINT UNSIGNED);
CREATE TABLE tblArtikelstatus (ArtikelstatusIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, Artikelstatus VARCHAR(30), Status VARCHAR(10), SRF TINYINT UNSIGNED);
CREATE TABLE tblBuchungsArten (
  BuchungsartIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, BuchungsArt VARCHAR(30), BuchungsArtKB VARCHAR(5), SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));
CREATE TABLE tblBuchungsStatus (BuchungsstatusIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, BuchungsStatus VARCHAR(30), SRF TINYINT UNSIGNED);
CREATE TABLE tblPreisBasen (PreisbasisIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, PreisBasis VARCHAR(30), SRF TINYINT UNSIGNED);
CREATE TABLE tblRabattArten (RabattartIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, Rabattart VARCHAR(30), SRF TINYINT UNSIGNED);
CREATE TABLE tblRabattBasen (RabattBasisIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, RabattBasis VARCHAR(30), SRF TINYINT UNSIGNED);
CREATE TABLE tblRabattVerfahren (RabattVerfahrenIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, RabattVerfahren VARCHAR(30), RabattVerfahrenKK VARCHAR(5), SRF TINYINT UNSIGNED);
CREATE TABLE tblPEGruppen (PEGruppenIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, PEGruppe VARCHAR(30), PEGruppenKK VARCHAR(5), SRF TINYINT UNSIGNED);
CREATE TABLE tblSkontoAbrunden (AbrundenIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, AbrundenText VARCHAR(50));
CREATE TABLE tblAusrichtungen (AusrichtungsIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, Ausrichtung VARCHAR(20));
CREATE TABLE tblFENBETOBoxTypen (FENBETOBoxTypenIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, BoxTyp VARCHAR(30));
-- FENBETO main groups: 1 Adressen, 2 Artikel, 3 Lieferanten (= DatenQuelle)
CREATE TABLE tblFENBETOHauptgruppen (FENBETOHauptgruppenIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, Hauptgruppe VARCHAR(50), SRF TINYINT UNSIGNED);
CREATE TABLE tblWVBasen (WVBasisIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, WVBasis VARCHAR(30));
CREATE TABLE tblWVPrio (WVPrioIdent TINYINT UNSIGNED NOT NULL AUTO_INCREMENT PRIMARY KEY, WVPrio VARCHAR(30));

-- Customers (Adressen), suppliers (Lieferanten), their alternative addresses, contacts, notes, accounts
CREATE TABLE tblAdressen (
  AdressenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AdressenNummer VARCHAR(30), Matchcode VARCHAR(30),
  AdressTyp TINYINT(1) DEFAULT 0, AdressstatusIdent TINYINT UNSIGNED, AdressgruppenIdent TINYINT UNSIGNED, AnredeIdent TINYINT UNSIGNED,
  BerufsbezeichnungsIdent SMALLINT, TitelIdent TINYINT UNSIGNED, Adresse VARCHAR(50), Adresse2 VARCHAR(50), Adressenzusatz VARCHAR(50),
  AdressenKurzkennung VARCHAR(43), Strasse VARCHAR(50), OrtIdent INT, PFOrtIdent INT, Postfach VARCHAR(10), PFPrivileg TINYINT(1) DEFAULT 0,
  BriefanredeIdent TINYINT UNSIGNED, BriefgrussIdent TINYINT UNSIGNED, Telefon VARCHAR(30), Telefon2 VARCHAR(30), Fax VARCHAR(30), Fax2 VARCHAR(30),
  MobilTelefon VARCHAR(30), MobilTelefon2 VARCHAR(30), eMailAdresse VARCHAR(50), WebAdresse VARCHAR(100), EigeneKundenNummer VARCHAR(30),
  FiBuKontoNummer VARCHAR(20), UstID VARCHAR(20), Geburtstag DATETIME(3), SoundexID VARCHAR(10), FENBETOIdent SMALLINT,
  KategorieIdent TINYINT UNSIGNED, Kategoriepreis TINYINT(1) DEFAULT 0, KategoriepreisVon DATETIME(3), KategoriepreisBis DATETIME(3),
  Kundenpreis TINYINT(1) DEFAULT 0, KundenpreisVon DATETIME(3), KundenpreisBis DATETIME(3),
  Sonderpreis TINYINT(1) DEFAULT 0, SonderpreisVon DATETIME(3), SonderpreisBis DATETIME(3),
  Kundenrabatt TINYINT(1) DEFAULT 0, KundenrabattArt TINYINT UNSIGNED, KundenrabattBasis TINYINT UNSIGNED, KundenrabattVerfahren TINYINT UNSIGNED,
  KundenrabattVon DATETIME(3), KundenrabattBis DATETIME(3),
  Kreditlimit DECIMAL(19,4), Kreditlimitsperre TINYINT(1) DEFAULT 0, KreditlimitsperreVon DATETIME(3), KreditlimitsperreBis DATETIME(3),
  Mahnsperre TINYINT(1) DEFAULT 0, MahnsperreVon DATETIME(3), MahnsperreBis DATETIME(3), Mahnstufe TINYINT UNSIGNED, Mahnstufendatum DATETIME(3),
  MahnstufenSchreibenVom DATETIME(3), Verkaufssperre TINYINT(1) DEFAULT 0, VerkaufssperreVon DATETIME(3), VerkaufssperreBis DATETIME(3),
  SkontoIdent TINYINT UNSIGNED, SkontobasisIdent TINYINT UNSIGNED, BuchungsbasisIdent TINYINT UNSIGNED, BruttoRechnung TINYINT(1) DEFAULT 0,
  UmsatzsteuerBefreit TINYINT(1) DEFAULT 0, WerbeverbotBrief TINYINT(1) DEFAULT 0, WerbeverbotFax TINYINT(1) DEFAULT 0,
  WerbeverbotInternet TINYINT(1) DEFAULT 0, WerbeverbotSMS TINYINT(1) DEFAULT 0, WerbeverbotTelefon TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblLieferanten (
  LieferantenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, LieferantenNummer VARCHAR(30), Matchcode VARCHAR(30),
  AdressTyp TINYINT(1) DEFAULT 0, AdressstatusIdent TINYINT UNSIGNED, AdressgruppenIdent TINYINT UNSIGNED, AnredeIdent TINYINT UNSIGNED,
  BerufsbezeichnungsIdent SMALLINT, TitelIdent TINYINT UNSIGNED, Adresse VARCHAR(50), Adresse2 VARCHAR(50), Adressenzusatz VARCHAR(50),
  AdressenKurzkennung VARCHAR(43), Strasse VARCHAR(50), OrtIdent INT, PFOrtIdent INT, Postfach VARCHAR(10), PFPrivileg TINYINT(1) DEFAULT 0,
  BriefanredeIdent TINYINT UNSIGNED, BriefgrussIdent TINYINT UNSIGNED, Telefon VARCHAR(30), Telefon2 VARCHAR(30), Fax VARCHAR(30), Fax2 VARCHAR(30),
  MobilTelefon VARCHAR(30), MobilTelefon2 VARCHAR(30), eMailAdresse VARCHAR(50), WebAdresse VARCHAR(100), EigeneKundenNummer VARCHAR(30),
  FiBuKontoNummer VARCHAR(20), UstID VARCHAR(20), SoundexID VARCHAR(10), FENBETOIdent SMALLINT, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblAlternativAdressen (
  AlternativAdressenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, DelFlagLieferantenIdent TINYINT(1) DEFAULT 0,
  AdressenIdent INT, LieferantenIdent INT, LfdNummer SMALLINT, AdressartIdent TINYINT UNSIGNED, AdressTyp TINYINT(1) DEFAULT 0,
  AnredeIdent TINYINT UNSIGNED, BerufsbezeichnungsIdent SMALLINT, TitelIdent TINYINT UNSIGNED, Adresse VARCHAR(50), Adresse2 VARCHAR(50),
  Adressenzusatz VARCHAR(50), Strasse VARCHAR(50), OrtIdent INT, PFOrtIdent INT, Postfach VARCHAR(10), PFPrivileg TINYINT(1) DEFAULT 0,
  BriefanredeIdent TINYINT UNSIGNED, BriefgrussIdent TINYINT UNSIGNED, ProjektleiterIdent INT, ProjektNr VARCHAR(20), ProjektBeschreibung LONGTEXT,
  SoundexID VARCHAR(10), Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblAnsprechpartner (
  AnsprechpartnerIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, DelFlagLieferantenIdent TINYINT(1) DEFAULT 0,
  AdressenIdent INT, LieferantenIdent INT, AnredeIdent TINYINT UNSIGNED, BerufsbezeichnungsIdent SMALLINT, TitelIdent TINYINT UNSIGNED,
  Nachname VARCHAR(50), Vorname VARCHAR(50), Abteilung VARCHAR(50), DruckenAbteilung TINYINT(1) DEFAULT 0, Position VARCHAR(50), Funktion VARCHAR(50),
  Telefon VARCHAR(30), Telefon2 VARCHAR(30), MobilTelefon VARCHAR(20), FAX VARCHAR(30), eMailAdresse VARCHAR(50),
  BriefanredeIdent TINYINT UNSIGNED, BriefgrussIdent TINYINT UNSIGNED, Geburtstag DATETIME(3), SoundexID VARCHAR(10), Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

-- A note belongs to a customer, an article or a supplier; with all three 0 it is a global note
CREATE TABLE tblNotizen (
  NotizenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AdressenIdent INT DEFAULT 0, ArtikelIdent INT DEFAULT 0,
  LieferantenIdent INT DEFAULT 0, DelFlagAdressenIdent TINYINT(1) DEFAULT 0, DelFlagArtikelIdent TINYINT(1) DEFAULT 0,
  DelFlagLieferantenIdent TINYINT(1) DEFAULT 0, Kurznotiz VARCHAR(100), Notiz LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblKonten (
  KontenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AdressenIdent INT, Kontonummer VARCHAR(15), Bankleitzahl VARCHAR(10),
  EinzugerlaubnisVom DATETIME(3), Kontoinhaber VARCHAR(50), Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

-- Articles, variants, prices, discounts, units, stock
CREATE TABLE tblArtikel (
  ArtikelIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, Artikelnummer VARCHAR(30), Matchcode VARCHAR(30),
  ArtikelstatusIdent TINYINT UNSIGNED, WarenGruppenIdent SMALLINT, FENBETOIdent SMALLINT, Artikelbezeichnung1 VARCHAR(70), Artikelbezeichnung2 VARCHAR(70),
  InterneArtikelbezeichnung1 VARCHAR(70), InterneArtikelbezeichnung2 VARCHAR(70), Serienbezeichnung VARCHAR(50), Beschreibung LONGTEXT,
  InterneBeschreibung LONGTEXT, DruckenBeschreibung TINYINT(1) DEFAULT 0, DruckenBeschreibungIntern TINYINT(1) DEFAULT 0, InfoBasis TINYINT(1) DEFAULT 0,
  UmsatzsteuerNummer TINYINT UNSIGNED, VKMeIdent SMALLINT, EKMeIdent SMALLINT, LagerMeIdent SMALLINT, BasisMeIdent SMALLINT, MeStaffelAktiv TINYINT(1) DEFAULT 0,
  Lagerhaltig TINYINT(1) DEFAULT 0, AutoBestellung TINYINT(1) DEFAULT 0, AutoBestandsanpassung TINYINT(1) DEFAULT 0, BuchungUnterbestand TINYINT(1) DEFAULT 0,
  Artikelrabatt TINYINT(1) DEFAULT 0, ArtikelrabattArt TINYINT UNSIGNED, ArtikelrabattBasis TINYINT UNSIGNED, ArtikelrabattVerfahren TINYINT UNSIGNED,
  ArtikelrabattVon DATETIME(3), ArtikelrabattBis DATETIME(3), Provision TINYINT(1) DEFAULT 0, ProvisionVon DATETIME(3), ProvisionBis DATETIME(3),
  Skonto TINYINT(1) DEFAULT 0, SkontoVon DATETIME(3), SkontoBis DATETIME(3), SoundexID VARCHAR(10), Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblArtikelVarianten (
  ArtikelvariantenIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, DelFlagArtikelIdent TINYINT(1) DEFAULT 0,
  DelFlagLieferantenIdent TINYINT(1) DEFAULT 0, ArtikelIdent INT, LieferantenIdent INT, QualID1 VARCHAR(10), MeAlle VARCHAR(6),
  ArtNrLieferant VARCHAR(30), EAN VARCHAR(13), PreisEKNetto DECIMAL(19,4), PreisVKNetto DECIMAL(19,4), MindestBestellMenge DECIMAL(18,3),
  MaximalBestellMenge DECIMAL(18,3), MindestBestand DECIMAL(18,3), Favorit TINYINT(1) DEFAULT 0, Lieferzeit SMALLINT, Sperre TINYINT(1) DEFAULT 0,
  Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblArtikelPreiseStd (
  ArtikelPreisStdIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, ArtikelIdent INT, ArtikelvariantenIdent INT,
  VKPreisNetto DECIMAL(19,4), MEIdent SMALLINT, GueltigVon DATETIME(3), GueltigBis DATETIME(3), Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblArtikelPreise (
  ArtikelPreisIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, ArtikelIdent INT, ArtikelvariantenIdent INT,
  QualID2 VARCHAR(10), MengeBis DECIMAL(18,3), MEIdent SMALLINT, ArtikelPreis DECIMAL(19,4), GueltigVon DATETIME(3), GueltigBis DATETIME(3),
  Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblArtikelRabatte (
  ArtikelRabattIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, ArtikelIdent INT, ArtikelvariantenIdent INT,
  MengeBis DECIMAL(18,3), MEIdent SMALLINT, ArtikelRabatt DECIMAL(19,4), GueltigVon DATETIME(3), GueltigBis DATETIME(3),
  Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblKundenPreise (
  KundenPreisIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlagAdressenIdent TINYINT(1) DEFAULT 0, DelFlagArtikelIdent TINYINT(1) DEFAULT 0,
  AdressenIdent INT, ArtikelIdent INT, ArtikelvariantenIdent INT, QualID1 VARCHAR(10), QualID2 VARCHAR(10), MengeBis DECIMAL(18,3),
  MEIdent SMALLINT, Kundenpreis DECIMAL(19,4), GueltigVon DATETIME(3), GueltigBis DATETIME(3), Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

-- Units of an article (ME-Staffel): one row per article and unit
CREATE TABLE tblMeStaffel (
  ArtikelIdent INT NOT NULL, MeIdent SMALLINT NOT NULL, DelFlag TINYINT(1) DEFAULT 0, Position SMALLINT, SRFGruppe TINYINT UNSIGNED, SRF TINYINT UNSIGNED,
  Anzahl DECIMAL(18,3), AnzahlMeIdent SMALLINT, AnzahlMeIdentPro SMALLINT, Gewicht DECIMAL(18,3), GewichtMeIdent SMALLINT,
  Volumen DECIMAL(18,3), VolumenMeIdent SMALLINT, Flaeche DECIMAL(18,3), FlaecheMeIdent SMALLINT,
  VKMe TINYINT(1) DEFAULT 0, EKMe TINYINT(1) DEFAULT 0, BasisMe TINYINT(1) DEFAULT 0, LagerMe TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50),
  PRIMARY KEY (ArtikelIdent, MeIdent));

CREATE TABLE tblLager (
  LagerIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, ArtikelIdent INT, ArtikelvariantenIdent INT, QualID2 VARCHAR(10),
  LID1 VARCHAR(10), LID2 VARCHAR(10), LID3 VARCHAR(10), LID4 VARCHAR(10), LID5 VARCHAR(10), LagerMeIdent SMALLINT, LagerBestand DECIMAL(18,3),
  Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

-- Feature bars (FENBETO): the bar, its features (Meta) and their values per record (Data; FENBETODataIdent = ident of the
-- article/customer/supplier, DatenQuelle = main group)
CREATE TABLE tblFENBETO (
  FENBETOIdent SMALLINT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, FENBETONummer VARCHAR(15), Bezeichnung VARCHAR(70),
  HauptGruppenIdent TINYINT UNSIGNED, GlobalFENBETO TINYINT(1) DEFAULT 0, ErsatzZeichenMerkmal VARCHAR(20), ErsatzZeichenWert VARCHAR(10),
  ErsatzZeichenMe VARCHAR(10), MerkmaleDokument LONGTEXT, SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblFENBETOMeta (
  FENBETOMerkmalIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, FENBETOIdent SMALLINT, FENBETOMerkmalNummer VARCHAR(3),
  LabelText VARCHAR(40), LabelAusrichtung TINYINT UNSIGNED, RepLabelText VARCHAR(40), RepLabelAusrichtung TINYINT UNSIGNED,
  GridLabelText VARCHAR(40), GridLabelAusrichtung TINYINT UNSIGNED, BoxTyp TINYINT UNSIGNED, BoxTypHeight SMALLINT, BoxTypDefaultWert VARCHAR(50),
  BoxTypItemWerte LONGTEXT, BoxTypNurItemWerte TINYINT(1) DEFAULT 0, AnzahlStellen TINYINT UNSIGNED, AnzahlDezimalstellen TINYINT UNSIGNED,
  NegativWert TINYINT(1) DEFAULT 0, MinWert VARCHAR(50), MaxWert VARCHAR(50), Lesend TINYINT(1) DEFAULT 0, WertAusrichtung TINYINT UNSIGNED,
  Hilfe VARCHAR(2000), BoxTypMe TINYINT UNSIGNED, BoxTypMeHeight SMALLINT, BoxTypMeDefaultWert VARCHAR(50), BoxTypMeItemWerte LONGTEXT,
  BoxTypMeNurItemWerte TINYINT(1) DEFAULT 0, LesendMe TINYINT(1) DEFAULT 0, WertAusrichtungMe TINYINT UNSIGNED, HilfeMe VARCHAR(2000),
  SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0, AnzeigeDC TINYINT(1) DEFAULT 0, AnzeigeDCSML TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblFENBETOData (
  FENBETODataIdent INT NOT NULL, DatenQuelle TINYINT UNSIGNED NOT NULL, FENBETOMerkmalIdent INT NOT NULL, DelFlag TINYINT(1) DEFAULT 0,
  FENBETOIdent SMALLINT, Wert VARCHAR(4000), WertMe VARCHAR(20), WertRTB LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50),
  PRIMARY KEY (FENBETODataIdent, DatenQuelle, FENBETOMerkmalIdent));

-- Documents (Buchungen: BuchungsArtIdent 2 Rechnung, 3 Lieferschein, 4 Gutschrift, 6 Bestellung, 8 Angebot, 10 AuftBest),
-- their lines, section headers, payment journal and dunnings
CREATE TABLE tblBuchungen (
  BuchungsIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, BuchungsArtIdent TINYINT UNSIGNED, BuchungsNummer VARCHAR(30),
  MatchCode VARCHAR(30), BuchungsDatum DATETIME(3), BuchungsstatusIdent TINYINT UNSIGNED, BuchungsBasisIdent TINYINT UNSIGNED,
  AdressenIdent INT, AlternativadressenIdent INT, ProjektIdent INT, ProjektZusatzinfo LONGTEXT, SachbearbeiterIdent SMALLINT,
  SkontoIdent TINYINT UNSIGNED, SkontobasisIdent TINYINT UNSIGNED, RabattartIdent TINYINT UNSIGNED, SummenRabatt DECIMAL(19,4),
  SummenBild TINYINT(1) DEFAULT 0, PEGruppe VARCHAR(5), PEVerfahren VARCHAR(5), Umsatz DECIMAL(19,4), GesamtUmsatz DECIMAL(19,4),
  UmsatzsteuerBefreit TINYINT(1) DEFAULT 0, UmsatzsteuerES DECIMAL(19,4), UmsatzsteuerNS DECIMAL(19,4), UStSatzES DECIMAL(5,2), UStSatzNS DECIMAL(5,2),
  ADSMenge TINYINT UNSIGNED, ADSPreisBrutto TINYINT UNSIGNED, ADSPreisNetto TINYINT UNSIGNED, ADSSumPreisBrutto TINYINT UNSIGNED,
  ADSSumPreisNetto TINYINT UNSIGNED, ADSUStProz TINYINT UNSIGNED, KopfInfo LONGTEXT, FussInfo LONGTEXT, MemoIdent INT,
  PosSpalteDrucken TINYINT(1) DEFAULT 0, ErstausdruckAm DATETIME(3), VersendungsformIdent SMALLINT, SendungsartIdent SMALLINT,
  VorausverfuegungsIdent SMALLINT, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblBuchungsDetailsHG (
  BuchDetailHGIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, BuchungsIdent INT, HGKennung VARCHAR(5), HGText VARCHAR(50),
  SRF TINYINT UNSIGNED, Sperre TINYINT(1) DEFAULT 0,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblBuchungsDetails (
  BuchDetailIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, BuchungsIdent INT, BuchungsDetailHGIdent INT,
  PositionsNummer VARCHAR(5), ArtikelIdent INT, QualID1 VARCHAR(10), QualID2 VARCHAR(10), LieferantenIdent INT, LagerIdent INT,
  ArtikelNrLieferant VARCHAR(30), BestandAngepasst TINYINT(1) DEFAULT 0, ArtikelNummer VARCHAR(30), InfoBasis TINYINT(1) DEFAULT 0,
  ArtikelBezeichnung1 VARCHAR(70), ArtikelBezeichnung2 VARCHAR(70), Merkmale LONGTEXT, DruckenMerkmale TINYINT(1) DEFAULT 0,
  ArtikelBeschreibung LONGTEXT, DruckenBeschreibung TINYINT(1) DEFAULT 0, AlternativProdukt TINYINT(1) DEFAULT 0, KopfInfo LONGTEXT, FussInfo LONGTEXT,
  UmsatzsteuerSatz DECIMAL(5,2), MEIdent SMALLINT, PreisSTD DECIMAL(19,4), Preis DECIMAL(19,4), Menge DECIMAL(18,3), PreisGesamt DECIMAL(19,4),
  DirektRabatt DECIMAL(19,4), DirektrabattartIdent TINYINT UNSIGNED, PEGruppenIdent TINYINT UNSIGNED, PEVerfahrenIdent INT,
  Skonto TINYINT(1) DEFAULT 0, Provision TINYINT(1) DEFAULT 0, SonderPreis TINYINT(1) DEFAULT 0, KategoriePreis TINYINT(1) DEFAULT 0,
  KundenPreis TINYINT(1) DEFAULT 0, ArtikelRabatt TINYINT(1) DEFAULT 0, KundenRabatt TINYINT(1) DEFAULT 0, KategorieRabatt TINYINT(1) DEFAULT 0,
  WarenGrpRabatt TINYINT(1) DEFAULT 0, AktionsRabatt TINYINT(1) DEFAULT 0, Lagerhaltig TINYINT(1) DEFAULT 0, AutoBestellung TINYINT(1) DEFAULT 0,
  BuchungUnterbestand TINYINT(1) DEFAULT 0, AutoBestandsanpassung TINYINT(1) DEFAULT 0,
  StrgSW TINYINT(1) DEFAULT 0, StrgSWPosition TINYINT(1) DEFAULT 0, StrgZS TINYINT(1) DEFAULT 0, StrgZSPosition TINYINT(1) DEFAULT 0, StrgZSText VARCHAR(50),
  StrgTL TINYINT(1) DEFAULT 0, StrgTLPosition TINYINT(1) DEFAULT 0, StrgTLDicke TINYINT UNSIGNED, StrgFT TINYINT(1) DEFAULT 0,
  StrgFTPosition TINYINT(1) DEFAULT 0, StrgFTBeschreibung LONGTEXT, StrgAS TINYINT(1) DEFAULT 0, StrgASPosition TINYINT(1) DEFAULT 0,
  StrgASHoehe SMALLINT, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblJournal (
  JournalIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, AdressenIdent INT, BuchungsIdent INT, LfdNr SMALLINT,
  AutoBuchung TINYINT(1) DEFAULT 0, BuchungsDatum DATETIME(3), BuchungsText VARCHAR(50), Soll DECIMAL(19,4), Haben DECIMAL(19,4),
  MahnBuchung TINYINT(1) DEFAULT 0, NichtDrucken TINYINT(1) DEFAULT 0, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

CREATE TABLE tblMahnungen (
  MahnungIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, BuchungsIdent INT, AdressenIdent INT, MahntextIdent INT,
  Mahnstufe TINYINT UNSIGNED, MahnstufenDatum DATETIME(3), Mahntitel VARCHAR(40), MahnObertext LONGTEXT, MahnUntertext LONGTEXT,
  Journalausgabe TINYINT(1) DEFAULT 0, Mahnkosten DECIMAL(19,4), TageNeueStufe TINYINT UNSIGNED, MPAktiv TINYINT(1) DEFAULT 0, MPAktivDatum DATETIME(3),
  MPAbbruch TINYINT(1) DEFAULT 0, MPAbbruchDatum DATETIME(3), SachbearbeiterIdent SMALLINT, VersendungsformIdent SMALLINT, SendungsartIdent SMALLINT,
  VorausverfuegungsIdent SMALLINT, Bemerkung LONGTEXT,
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));

-- Follow-ups (Wiedervorlagen)
CREATE TABLE tblWiedervorlagen (
  WiedervorlageIdent INT NOT NULL AUTO_INCREMENT PRIMARY KEY, DelFlag TINYINT(1) DEFAULT 0, VerweisIdent INT, VerweisNummer VARCHAR(30),
  VerweisbasisIdent TINYINT UNSIGNED, StammIdent INT, Deaktiviert TINYINT(1) DEFAULT 0, StdAnzeigeDatum DATETIME(3), StdAnzeigeVorlauf TINYINT UNSIGNED,
  EndeDatum DATETIME(3), Kurzbeschreibung VARCHAR(100), Beschreibung LONGTEXT, Fortschritt TINYINT UNSIGNED, Anhang VARCHAR(300),
  ZielDatum DATETIME(3), Erledigt TINYINT(1) DEFAULT 0, ErledigtDatum DATETIME(3), ErledigtVermerk LONGTEXT, VerantwortlicherIdent SMALLINT,
  PrioIdent TINYINT UNSIGNED, Status VARCHAR(20),
  DatenAnlageAm DATETIME(3) DEFAULT CURRENT_TIMESTAMP(3), DatenAnlageVon VARCHAR(50), DatenAnpassungAm DATETIME(3), DatenAnpassungVon VARCHAR(50));
