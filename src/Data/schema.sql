-- The program's database, Data/database.mdb: the build makes it from this script.
-- The readers take the columns of vazeni by position: keep their order.
CREATE TABLE vazeni (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  idvahy INTEGER,
  misto TEXT,
  datum DATETIME,
  cas DATETIME,
  vaha DOUBLE,
  pozn TEXT
);
CREATE TABLE vahy (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  nazev TEXT,
  port TEXT
);
CREATE TABLE konfigurace (
  nazev TEXT PRIMARY KEY,
  hodnota TEXT
);
INSERT INTO konfigurace (nazev, hodnota) VALUES ('runMax', 'N');
