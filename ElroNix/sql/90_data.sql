-- ElroNix database: the rows a first start needs. User 1 is the administrator (all rights, modZugriffsrechte); the program
-- logs in as user 1 in demo mode. No password is stored; the licence row is created by the first start.
INSERT INTO tblAnwenderDetails (AnwenderdetailsIdent, DelFlag, LogInName, NewPWAfterReset, MultiLogIn, LogInAktiv, LogInSperre,
  ZugriffsrechteUmkehr, Sperre, Nachname)
VALUES (1, 0, 'Admin', 0, 0, 0, 0, 0, 0, 'Administrator');

-- The version of this database (frmSystemInfo, fctDBExecuteSQLUpdate); it matches My.Settings.Version
INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv) VALUES ('SysDBVersion', 1, 'String', 'S', '2.0.2.0', 0, 1);
