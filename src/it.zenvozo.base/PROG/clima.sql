-- Banca dati climatica di ESEMPIO (clima.mdb), non quella completa: sette capoluoghi di
-- provincia (Milano, Torino, Roma, Napoli, Palermo, Bolzano, Cuneo), un comune ciascuno
-- (il capoluogo).
--  - Gradi giorno del DPR 412/93 (la zona climatica la ricava la classe Clima), altitudine e
--    coordinate (arrotondate al primo) dei capoluoghi. GG non verificati per Torino, Roma e
--    Bolzano.
--  - Temperatura esterna di progetto (UNI 5364): non verificata, tranne Bolzano -15 °C (valore
--    invernale di progetto della UNI 10349:2016, stazione a 265 m).
--  - Medie mensili della temperatura esterna: solo Milano, UNI 10349:1994, non verificate. Per
--    la UNI 10349:2016 si ripetono le stesse cifre (vedi sotto).
-- Mancano: tutti gli altri comuni e province; le medie mensili delle altre sei province (il
-- programma le mostra come NaN); irradiazione solare, umidita', vento; i gradienti di
-- altitudine per provincia (la classe Clima usa un gradiente unico).
-- Si costruisce con: sqlite3 clima.mdb < clima.sql

-- province; alt e tProg: altitudine (m) e temperatura esterna di progetto (°C) del capoluogo,
-- usato come localita' di riferimento
CREATE TABLE prov (
    ID INTEGER PRIMARY KEY,
    sigla TEXT NOT NULL UNIQUE,
    prov TEXT NOT NULL,
    alt REAL NOT NULL,
    tProg REAL NOT NULL
);

-- comuni; gg: gradi giorno del DPR 412/93; fusoOrario: ore rispetto a UTC (Italia +1)
CREATE TABLE comuni (
    ID INTEGER PRIMARY KEY,
    sigla TEXT NOT NULL REFERENCES prov (sigla),
    comune TEXT NOT NULL,
    alt REAL NOT NULL,
    gg INTEGER NOT NULL,
    latGr INTEGER NOT NULL,
    latMin INTEGER NOT NULL,
    latSec INTEGER NOT NULL,
    longGr INTEGER NOT NULL,
    longMin INTEGER NOT NULL,
    longSec INTEGER NOT NULL,
    fusoOrario INTEGER NOT NULL DEFAULT 1
);

-- province di riferimento offerte per una provincia (la provincia stessa e' sempre offerta)
CREATE TABLE confProv (
    sigla TEXT NOT NULL REFERENCES prov (sigla),
    siglaConf TEXT NOT NULL REFERENCES prov (sigla),
    PRIMARY KEY (sigla, siglaConf)
);

-- medie mensili della temperatura esterna (°C) della provincia di riferimento;
-- norma: 0 = UNI 10349:1994, 1 = UNI 10349:2016; mese: 1 = gennaio ... 12 = dicembre
CREATE TABLE tempMesi (
    sigla TEXT NOT NULL REFERENCES prov (sigla),
    norma INTEGER NOT NULL,
    mese INTEGER NOT NULL CHECK (mese BETWEEN 1 AND 12),
    te REAL NOT NULL,
    PRIMARY KEY (sigla, norma, mese)
);

INSERT INTO prov (ID, sigla, prov, alt, tProg) VALUES
    (1, 'MI', 'Milano', 122, -5),
    (2, 'TO', 'Torino', 239, -8),
    (3, 'RM', 'Roma', 20, 0),
    (4, 'NA', 'Napoli', 17, 2),
    (5, 'PA', 'Palermo', 14, 5),
    (6, 'BZ', 'Bolzano', 262, -15),
    (7, 'CN', 'Cuneo', 534, -10);

INSERT INTO comuni (ID, sigla, comune, alt, gg, latGr, latMin, latSec, longGr, longMin, longSec, fusoOrario) VALUES
    (1, 'MI', 'Milano', 122, 2404, 45, 28, 0, 9, 11, 0, 1),
    (2, 'TO', 'Torino', 239, 2617, 45, 4, 0, 7, 41, 0, 1),
    (3, 'RM', 'Roma', 20, 1415, 41, 54, 0, 12, 29, 0, 1),
    (4, 'NA', 'Napoli', 17, 1034, 40, 50, 0, 14, 15, 0, 1),
    (5, 'PA', 'Palermo', 14, 751, 38, 7, 0, 13, 22, 0, 1),
    (6, 'BZ', 'Bolzano', 262, 2791, 46, 30, 0, 11, 21, 0, 1),
    (7, 'CN', 'Cuneo', 534, 3012, 44, 23, 0, 7, 33, 0, 1);

-- Milano e' l'unica provincia con medie mensili: e' offerta come riferimento alle altre sei
INSERT INTO confProv (sigla, siglaConf) VALUES
    ('TO', 'MI'), ('RM', 'MI'), ('NA', 'MI'), ('PA', 'MI'), ('BZ', 'MI'), ('CN', 'MI');

-- Milano, UNI 10349:1994 (cifre non verificate)
INSERT INTO tempMesi (sigla, norma, mese, te) VALUES
    ('MI', 0, 1, 1.7), ('MI', 0, 2, 4.2), ('MI', 0, 3, 9.2), ('MI', 0, 4, 14.0),
    ('MI', 0, 5, 17.9), ('MI', 0, 6, 22.5), ('MI', 0, 7, 25.1), ('MI', 0, 8, 24.1),
    ('MI', 0, 9, 20.4), ('MI', 0, 10, 14.0), ('MI', 0, 11, 7.9), ('MI', 0, 12, 3.1);

-- Milano, UNI 10349:2016: NON sono le cifre della norma 2016, che qui non si conoscono; si
-- ripetono al loro posto quelle del 1994 qui sopra
INSERT INTO tempMesi (sigla, norma, mese, te) VALUES
    ('MI', 1, 1, 1.7), ('MI', 1, 2, 4.2), ('MI', 1, 3, 9.2), ('MI', 1, 4, 14.0),
    ('MI', 1, 5, 17.9), ('MI', 1, 6, 22.5), ('MI', 1, 7, 25.1), ('MI', 1, 8, 24.1),
    ('MI', 1, 9, 20.4), ('MI', 1, 10, 14.0), ('MI', 1, 11, 7.9), ('MI', 1, 12, 3.1);
