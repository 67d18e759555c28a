-- Modello del file di progetto EUREKA (PROG\progEureka.mdb): il salvataggio ne fa una copia e la
-- riempie. Sotto il sostituto del provider OLE DB e' un file SQLite, costruito da questo testo.
CREATE TABLE progetto (tipoInterv INTEGER, destUsoIsPriv INTEGER, annoLim INTEGER, bDetr BOOLEAN, bMisInt BOOLEAN, S REAL, V REAL);
CREATE TABLE clima (sigla TEXT, ID INTEGER, siglaRif TEXT, indNorma INTEGER, indGG INTEGER, alt REAL, fuso INTEGER,
  latGr REAL, latMin INTEGER, latSec INTEGER, longGr REAL, longMin INTEGER, longSec INTEGER);
CREATE TABLE elementi (IDelem INTEGER PRIMARY KEY, tipo INTEGER, descr TEXT, orient INTEGER, Uante REAL DEFAULT 0,
  U REAL DEFAULT 0, Yie REAL DEFAULT 0, A REAL DEFAULT 0, PsiI REAL DEFAULT 0, PsiE REAL DEFAULT 0, cat TEXT DEFAULT '',
  bPosIso INTEGER DEFAULT -1);
CREATE TABLE calcoli (IDcalc INTEGER PRIMARY KEY, descr TEXT, HT REAL, Um REAL, orient INTEGER, tipoAmbNrisc INTEGER,
  Btr REAL, BptSerr BOOLEAN, bIso BOOLEAN);
CREATE TABLE calcElem (IDcalc INTEGER, IDelem INTEGER, tipo INTEGER, descr TEXT, descrZo TEXT DEFAULT '', U REAL DEFAULT 0,
  A REAL DEFAULT 0, nr INTEGER DEFAULT 1, PsiI REAL DEFAULT 0, PsiE REAL DEFAULT 0, Lungh REAL DEFAULT 0,
  perc REAL DEFAULT 1, cat TEXT DEFAULT '', bPosIso INTEGER DEFAULT -1, PRIMARY KEY (IDcalc, IDelem));
CREATE TABLE gruppi (IDgr INTEGER PRIMARY KEY, descr TEXT, nrCalc INTEGER);
CREATE TABLE grCalc (IDgr INTEGER, IDcalc INTEGER, PRIMARY KEY (IDgr, IDcalc));
