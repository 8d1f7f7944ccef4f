-- The plug-in's schema in the database talnetro: lookups of the combos, the rooms' additional data and
-- the view that DalviDex reads and publishes. The view reads the host's rooms (ish.raum).

CREATE TABLE talnetro.raumlookup (
  `key` VARCHAR(50) NOT NULL,
  value VARCHAR(100) NOT NULL,
  Kategorie VARCHAR(50) NOT NULL,
  PRIMARY KEY (Kategorie, `key`)
);

INSERT INTO talnetro.raumlookup (`key`, value, Kategorie) VALUES
  ('estrich', 'Estrich', 'bodenkonstruktion'), ('parkett', 'Parkett', 'bodenkonstruktion'),
  ('doppelboden', 'Doppelboden', 'bodenkonstruktion'),
  ('ja', 'Ja', 'belegbar'), ('nein', 'Nein', 'belegbar'),
  ('flach', 'Flachdecke', 'deckenart'), ('gewoelbe', 'Gewölbe', 'deckenart'),
  ('beton', 'Stahlbeton', 'deckenkonstruktion'), ('holz', 'Holzbalken', 'deckenkonstruktion'),
  ('vermietet', 'Vermietet', 'mietzustand'), ('leer', 'Leerstand', 'mietzustand'), ('eigen', 'Eigennutzung', 'mietzustand'),
  ('S1', 'Klasse 1', 'sicherheitsklasse'), ('S2', 'Klasse 2', 'sicherheitsklasse'), ('S3', 'Klasse 3', 'sicherheitsklasse'),
  ('Z1', 'Zone 1', 'sicherheitszone'), ('Z2', 'Zone 2', 'sicherheitszone'),
  ('K1', '5 kN', 'rzradlastkategorie'), ('K2', '10 kN', 'rzradlastkategorie'), ('K3', '20 kN', 'rzradlastkategorie');

-- One column for each edit control of DalviDex, named by the first part of its Tag.
CREATE TABLE talnetro.t_raum_zusatz (
  rkv_id VARCHAR(50) NOT NULL PRIMARY KEY,
  zone VARCHAR(50) NULL,
  bodenkonstruktion VARCHAR(50) NULL,
  belegbar VARCHAR(50) NULL,
  deckenart VARCHAR(50) NULL,
  deckenkonstruktion VARCHAR(50) NULL,
  deckennutzlast DECIMAL(10,2) NULL,
  mietzustand VARCHAR(50) NULL,
  nutzwertfaktor DECIMAL(10,2) NULL,
  sicherheitsfaktor DECIMAL(10,2) NULL,
  sicherheitsklasse VARCHAR(50) NULL,
  sicherheitszone VARCHAR(50) NULL,
  sicherheitskorrekturfaktor DECIMAL(10,2) NULL,
  rzradlastkategorie VARCHAR(50) NULL,
  Raumzuordnung DATE NULL,
  RaumzuordnungBemerkung VARCHAR(1000) NULL,
  Krisenraum BOOLEAN NOT NULL DEFAULT 0
);

-- One row per stored room; the area values are the room's area times each factor.
CREATE VIEW talnetro.qrr_raumdaten_zusatz AS
SELECT z.rkv_id, r.flaeche, z.zone, z.bodenkonstruktion, z.belegbar, z.deckenart, z.deckenkonstruktion,
  z.deckennutzlast, z.mietzustand, z.nutzwertfaktor, z.sicherheitsfaktor, z.sicherheitsklasse, z.sicherheitszone,
  z.sicherheitskorrekturfaktor, z.rzradlastkategorie, z.Raumzuordnung, z.RaumzuordnungBemerkung, z.Krisenraum,
  r.flaeche * z.nutzwertfaktor AS Raumnutzwert,
  r.flaeche * z.sicherheitsfaktor AS Sicherheitswertigkeit,
  r.flaeche * z.sicherheitskorrekturfaktor AS SicherheitswertigkeitKorrigiert,
  sk.value AS Sicherheitsklasse_Display,
  rl.value AS RZRadlastwert,
  CAST(NULL AS CHAR(100)) AS Sicherheitsklasse_Text,
  CAST(NULL AS CHAR(100)) AS Zone_Lang,
  CAST(NULL AS DECIMAL(10,2)) AS Einzelraumanspruch,
  CAST(NULL AS DECIMAL(10,2)) AS APBerechnet,
  CAST(NULL AS CHAR(10)) AS RaumzuordnungErreicht
FROM talnetro.t_raum_zusatz z
LEFT JOIN ish.raum r ON r.rkv_id = z.rkv_id
LEFT JOIN talnetro.raumlookup sk ON sk.Kategorie = 'sicherheitsklasse' AND sk.`key` = z.sicherheitsklasse
LEFT JOIN talnetro.raumlookup rl ON rl.Kategorie = 'rzradlastkategorie' AND rl.`key` = z.rzradlastkategorie;
