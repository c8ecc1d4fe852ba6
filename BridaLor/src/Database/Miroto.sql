-- Miroto.mdb (SQLite file standing in for the Jet database): the licence table, as a fresh install leaves it.
-- Row RN=3 with no user, company or licence code, no login word, and DataSegnalePrim = 01/01/1800, the
-- mark of a trial not yet activated.
CREATE TABLE TradingSystems (
  RN INTEGER PRIMARY KEY,
  Titolo TEXT(255) COLLATE NOCASE,
  Portafoglio TEXT(255) COLLATE NOCASE,
  Mercato TEXT(255) COLLATE NOCASE,
  [Default] TEXT(255) COLLATE NOCASE,
  DataSegnalePrim DATETIME,
  DataSegnaleSec DATETIME,
  TipoSegnale INT DEFAULT 0
);
INSERT INTO TradingSystems (RN, DataSegnalePrim, DataSegnaleSec, TipoSegnale)
  VALUES (3, '1800-01-01 00:00:00', '1800-01-01 00:00:00', 0);
