-- Sample data of the host stand-in: stored rows for some rooms, none for 100001-001-E01-0003 and
-- 100001-001-E02-0002, and one pending event. Rerunnable: it replaces what is there.
DELETE FROM talnetro.t_raum_zusatz;
INSERT INTO talnetro.t_raum_zusatz (rkv_id, zone, bodenkonstruktion, belegbar, deckenart, deckenkonstruktion,
  deckennutzlast, mietzustand, nutzwertfaktor, sicherheitsfaktor, sicherheitsklasse, sicherheitszone,
  sicherheitskorrekturfaktor, rzradlastkategorie, Raumzuordnung, RaumzuordnungBemerkung, Krisenraum) VALUES
  ('100001-001-E01-0001', '', 'estrich', 'ja', 'flach', 'beton', 500.00, 'vermietet', 1.20, 2.00, 'S2', 'Z1',
   1.50, 'K2', '2027-06-30', 'bis Umbau', 1),
  ('100001-001-E01-0002', '', 'parkett', 'nein', 'gewoelbe', 'holz', 250.00, 'leer', 0.80, 1.00, 'S1', 'Z2',
   NULL, 'K1', NULL, '', 0),
  ('100001-001-E02-0001', '', 'estrich', 'ja', 'flach', 'beton', 400.00, 'eigen', 1.00, 1.50, 'S3', 'Z1',
   1.00, 'K3', NULL, '', 0);

DELETE FROM ish.pm_event;
INSERT INTO ish.pm_event (event_group, event_name, source, data, priority, status, created) VALUES
  ('Dataimport', 'API_OutgoingStatisticalpostingroomarea', 'DalviDex', NULL, 0, 'pending', NOW());
