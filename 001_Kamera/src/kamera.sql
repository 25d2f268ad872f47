-- kamera.mdb: an SQLite file standing in for the Access database. The build makes it from this
-- script beside Kamera.exe. Every camera address points at the camera stand-in on 127.0.0.1.
CREATE TABLE Kamera (ID INTEGER PRIMARY KEY AUTOINCREMENT, Monitor INTEGER, Nummer INTEGER,
  Aktiv BOOLEAN, Anzeigen BOOLEAN, IP TEXT, Beschreibung TEXT, Framerate INTEGER,
  x INTEGER, y INTEGER, Breite INTEGER, IP2 TEXT, Beschreibung2 TEXT, Framerate2 INTEGER);

CREATE TABLE Beschriftung (ID INTEGER PRIMARY KEY AUTOINCREMENT, Sprache TEXT,
  frmKameraTitel TEXT, Beenden TEXT, Daten TEXT, Einstellungen TEXT, Sprachen TEXT,
  Deutsch TEXT, Englisch TEXT, Französisch TEXT, Monitor TEXT, Nummer TEXT, IP TEXT,
  Beschreibung TEXT, Framerate TEXT, Anzeigen TEXT, dgvBreite TEXT);

-- Freigeschaltet is the installation's enable flag; it ships off.
CREATE TABLE Parameter (ID INTEGER PRIMARY KEY AUTOINCREMENT, Ascii TEXT, Ausgabe TEXT,
  Aktiv BOOLEAN, Freigeschaltet BOOLEAN);

INSERT INTO Kamera (Monitor, Nummer, Aktiv, Anzeigen, IP, Beschreibung, Framerate, x, y, Breite, IP2, Beschreibung2, Framerate2) VALUES
  (1, 1, 1, 1, '127.0.0.1:8081', 'Eingang', 10, 10, 10, 400, '127.0.0.1:8084', 'Parkplatz', 5),
  (1, 2, 1, 1, '127.0.0.1:8082', 'Halle', 10, 420, 10, 400, NULL, NULL, NULL),
  (1, 3, 1, 0, '127.0.0.1:8083', 'Lager', 10, 830, 10, 400, NULL, NULL, NULL),
  (1, 4, 0, 1, '127.0.0.1:8085', 'Werkstatt', 10, 10, 345, 400, NULL, NULL, NULL);

-- Rows in the order Deutsch, Englisch, Französisch: Sprachindex 0, 1, 2 indexes them.
INSERT INTO Beschriftung (Sprache, frmKameraTitel, Beenden, Daten, Einstellungen, Sprachen, Deutsch, Englisch, Französisch, Monitor, Nummer, IP, Beschreibung, Framerate, Anzeigen, dgvBreite) VALUES
  ('Deutsch', 'Kamera', 'Beenden', 'Kameraeinstellungen', 'Programmeinstellungen', 'Sprache', 'Deutsch', 'Englisch', 'Französisch', 'Monitor', 'Nummer', 'IP', 'Beschreibung', 'Framerate', 'Anzeigen', 'Breite'),
  ('Englisch', 'Camera', 'Exit', 'Camera settings', 'Program settings', 'Language', 'German', 'English', 'French', 'Monitor', 'Number', 'IP', 'Description', 'Frame rate', 'Display', 'Width'),
  ('Französisch', 'Caméra', 'Quitter', 'Réglages des caméras', 'Réglages du programme', 'Langue', 'Allemand', 'Anglais', 'Français', 'Moniteur', 'Numéro', 'IP', 'Description', 'Images/s', 'Afficher', 'Largeur');

INSERT INTO Parameter (Ascii, Ausgabe, Aktiv, Freigeschaltet) VALUES ('', '', 0, 0);
