-- Schema der festen Prüfabläufe (Pruefablauf_fest.sdf neben dem Programm, Pruefablauf_festDataSet).
-- DatenBank legt die Datei daraus an, wenn sie fehlt. Feste Abläufe arbeiten mit den Vorgabe-Grenzwerten
-- des Messgeräts; Zeilen in Grenzwerte (Name wie in GwDat, z.B. RSLGwDat.gw_rsl) gehen ihnen vor.
CREATE TABLE Pruefung (
 Pruefung_Index INTEGER PRIMARY KEY,
 Pruefung_Name NVARCHAR(50),
 Pruefung_Pruefablauf BIGINT);
CREATE TABLE Grenzwerte (
 Grenzwerte_Index INTEGER PRIMARY KEY,
 Grenzwerte_Pruefung_Index INTEGER,
 Grenzwerte_Name NVARCHAR(100),
 Grenzwerte_Wert REAL);
-- Bits wie in SetupForm.SetCheckBoxPruefAblauf: Sichtprüfung, Anschlusstest, RPE, RISO, IPE/IBer/IAbl,
-- Funktion, Schutzklasse (0x200000 SK I, 0x400000 SK II) und Norm (0x1000000 VDE 0701-0702, 0x2000000 VDE 0751).
INSERT INTO Pruefung VALUES (1, 'VDE 0701-0702 SK I', 19005591);
INSERT INTO Pruefung VALUES (2, 'VDE 0701-0702 SK II', 21104659);
INSERT INTO Pruefung VALUES (3, 'VDE 0751 SK I', 35684503);
INSERT INTO Pruefung VALUES (4, 'VDE 0751 SK II', 37783571);
-- Benutzer der Anmeldung (Konstanten.DB_Benutzer_Path)
CREATE TABLE Benutzer (
 Benutzer_ID INTEGER PRIMARY KEY,
 Benutzer_Vorname NVARCHAR(50),
 Benutzer_Nachname NVARCHAR(50),
 Benutzer_Passwort NVARCHAR(50));
