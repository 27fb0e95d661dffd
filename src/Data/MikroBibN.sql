-- MikroBibN: the empty database (SQLite syntax, Access type names kept). The build writes
-- Data/MikroBibN.accdb beside the program from it when that file is missing.
-- Declared types are chosen for Mono.Data.Sqlite's type-name table:
--   TEXT(n)->String, LONGTEXT (=Access Memo)->String, LONG/INTEGER->Int64, DOUBLE->Double,
--   DATETIME->DateTime, YESNO->Boolean.  Dates are stored as 'yyyy-MM-dd HH:mm:ss' text.
-- Text lengths n are documentation only (SQLite does not enforce them).

CREATE TABLE tCfg (                       -- exactly two rows: CFGIX 1 and 2
  CFGIX    INTEGER NOT NULL PRIMARY KEY,
  BIBBEZ   TEXT(255),                     -- row1: library name; row2: '++MikroBibNet++'
  BIBORT   TEXT(255),                     -- row1: place;  row2: program version (written at start)
  BIBADR   TEXT(255),                     -- row1: address; row2: version date (written at start)
  BIBTEL   TEXT(255),                     -- row1: phone;  row2: DB creation date (written once)
  BIBTEL2  TEXT(255),                     -- row1: phone 2; row2: 'drucken' = printing on
  BIBMAIL  TEXT(255),                     -- row1: e-mail; row2: 'internet' = ISBN web lookup on
  BIBWEB   TEXT(255),                     -- row1: web;    row2: 'drucken' = loan-list printing on
  BKZ      LONG,                          -- row1: library code (>111 or 0); row2: e-book code (>1000 or 0)
  TMA      INTEGER,                       -- row1 only
  TRAEGER  TEXT(255),                     -- row1 only
  PWADMIN  TEXT(255),                     -- read from row1; empty/NULL = no password
  PWBETR   TEXT(255),                     -- read from row1; empty/NULL = no password
  BIBENTL  LONG DEFAULT 0,                -- row1: total loan counter; row2: year of last reset
  BIBBEM   TEXT(255)                      -- row1: message shown to staff at start
);

CREATE TABLE tAkt (                       -- exactly one row (all UPDATEs have no WHERE)
  AKTNAM   TEXT(255) NOT NULL,
  AKTSTART DATETIME  NOT NULL,
  AKTEND   DATETIME  NOT NULL,
  AKTAKT   YESNO     NOT NULL DEFAULT 0
);

CREATE TABLE tGeb (                       -- zero or one row (saved as DELETE + INSERT)
  KULANZ   INTEGER,
  VORAUS   YESNO   NOT NULL DEFAULT 0,
  EINGEB   DOUBLE,
  JKGEB    DOUBLE,
  NOEURO   YESNO   NOT NULL DEFAULT 0,
  GEBZR1   INTEGER
);

CREATE TABLE tOgr (
  OGR      TEXT(10)  NOT NULL PRIMARY KEY COLLATE NOCASE,
  OGRBEM   TEXT(255),
  RESD     INTEGER                        -- reservation pickup time in weeks
);

CREATE TABLE tMedArt (
  MART     TEXT(255) NOT NULL PRIMARY KEY COLLATE NOCASE
);

CREATE TABLE tSys (
  SYS      TEXT(12)  NOT NULL PRIMARY KEY COLLATE NOCASE,
  SYSBEM   TEXT(80),
  OGR      TEXT(10)  COLLATE NOCASE,
  MART     TEXT(255) COLLATE NOCASE,
  MAHN1    INTEGER,                       -- weeks
  MAHN2    INTEGER,                       -- weeks
  SYSJK    YESNO     NOT NULL DEFAULT 0,
  SYSMK    YESNO     NOT NULL DEFAULT 0,  -- type not determinable from the code (only selected/exported)
  BEZB1N   DOUBLE,
  BEZB2N   DOUBLE,
  BEZB1A   DOUBLE,
  BEZB2A   DOUBLE
);

CREATE TABLE tLgr (
  LGR      TEXT(255) NOT NULL PRIMARY KEY COLLATE NOCASE,
  LGRBEM   TEXT(255),
  BEZMP    DOUBLE,
  AKTMP    DOUBLE
);

CREATE TABLE tPlz (
  ORT      TEXT(255) NOT NULL PRIMARY KEY COLLATE NOCASE,
  PLZ      INTEGER,
  GEMEINDE TEXT(255)
);

CREATE TABLE tAutor (
  AUTOR    TEXT(40)  NOT NULL PRIMARY KEY COLLATE NOCASE
);

CREATE TABLE tLeser (
  LNR      LONG      NOT NULL PRIMARY KEY,
  ANREDE   TEXT(20),
  FNAME    TEXT(30),
  VNAME    TEXT(20),
  STRASSE  TEXT(40),
  ORT      TEXT(255) COLLATE NOCASE,
  TEL      TEXT(80),
  EMAIL    TEXT(50),
  GEBDAT   DATETIME,
  ANDAT    DATETIME,
  LGR      TEXT(255) COLLATE NOCASE,
  MITLESER INTEGER DEFAULT 0,
  MAHN     INTEGER DEFAULT 0,
  JK       DATETIME,
  WIDENT   YESNO     NOT NULL DEFAULT 0,
  LENTLJ   LONG DEFAULT 0,                -- not set by the INSERT, read with CInt
  LENTLA   LONG DEFAULT 0,                -- not set by the INSERT, read with CInt
  ZULETZT  DATETIME,
  SALDO    DOUBLE DEFAULT 0,
  LMARK    YESNO     NOT NULL DEFAULT 0,  -- not set by the INSERT, filtered LMARK=True
  LBEM     LONGTEXT,
  EMED     DATETIME,                      -- run-time column (DB_Load.vb), shipped present
  EMNR     TEXT(20)                       -- run-time column (DB_Load.vb), shipped present
);

CREATE TABLE tBuch (
  BUCHNR   LONG      NOT NULL PRIMARY KEY,
  SYS      TEXT(12)  COLLATE NOCASE,
  PLATZ    TEXT(12),
  AUTOR    TEXT(40),
  AUTOR2   TEXT(40),
  AUTOR3   TEXT(40),
  VERF     TEXT(250),
  PERS1    TEXT(40),
  PERS2    TEXT(40),
  PERS3    TEXT(40),
  TITEL    TEXT(80),
  TITEL2   TEXT(80),
  BAND     TEXT(10),
  REIHE    TEXT(50),
  UREIHE   TEXT(50),
  UMFANG   TEXT(40),
  ISBN     TEXT(20),
  VERLAG   TEXT(40),
  VERLORT  TEXT(30),
  AUFL     TEXT(20),
  EJAHR    INTEGER,
  BEILAG   TEXT(255),
  ZUDAT    DATETIME,
  LNR      LONG,                          -- NULL = on the shelf, >0 = lent to that reader
  VERLDAT  DATETIME,
  ARDAT    DATETIME,
  ENTLA    LONG DEFAULT 0,
  ENTLJ    LONG DEFAULT 0,
  WABU     TEXT(30),
  INVENT   YESNO     NOT NULL DEFAULT 0,
  BMARK    YESNO     NOT NULL DEFAULT 0,
  ANNOT    LONGTEXT,
  SCHLW    LONGTEXT,
  BBEM     LONGTEXT,
  E3W      LONG DEFAULT 0,                -- run-time column (DB_Load.vb), shipped present
  ARSALDO  DOUBLE DEFAULT 0               -- run-time column (DB_Load.vb), shipped present
);

CREATE TABLE tBuchWeg (                   -- stored-away media: tBuch columns + PLATZEXT, AUSDAT
  BUCHNR   LONG      NOT NULL PRIMARY KEY,
  SYS      TEXT(12)  COLLATE NOCASE,
  PLATZ    TEXT(12),
  AUTOR    TEXT(40),
  AUTOR2   TEXT(40),
  AUTOR3   TEXT(40),
  VERF     TEXT(250),
  PERS1    TEXT(40),
  PERS2    TEXT(40),
  PERS3    TEXT(40),
  TITEL    TEXT(80),
  TITEL2   TEXT(80),
  BAND     TEXT(10),
  REIHE    TEXT(50),
  UREIHE   TEXT(50),
  UMFANG   TEXT(40),
  ISBN     TEXT(20),
  VERLAG   TEXT(40),
  VERLORT  TEXT(30),
  AUFL     TEXT(20),
  EJAHR    INTEGER,
  BEILAG   TEXT(255),
  ZUDAT    DATETIME,
  LNR      LONG,
  VERLDAT  DATETIME,
  ARDAT    DATETIME,
  ENTLA    LONG DEFAULT 0,
  ENTLJ    LONG DEFAULT 0,
  WABU     TEXT(30),
  INVENT   YESNO     NOT NULL DEFAULT 0,
  BMARK    YESNO     NOT NULL DEFAULT 0,
  ANNOT    LONGTEXT,
  SCHLW    LONGTEXT,
  BBEM     LONGTEXT,
  PLATZEXT TEXT(255),                     -- storage place
  AUSDAT   DATETIME                       -- date stored away
);

CREATE TABLE tRes (
  LNR      LONG      NOT NULL,
  BUCHNR   LONG      NOT NULL,
  RESDAT   DATETIME,                      -- NULL = still lent out; set = waiting for pickup until
  PRIMARY KEY (BUCHNR, LNR)
);

CREATE TABLE tStat (                      -- loan history, one row per return; no key in the code
  BUCHNR   LONG,
  LNR      LONG,
  VERLDAT  DATETIME,
  RETDAT   DATETIME,
  EZ3W     LONG,
  SYS      TEXT(12)  COLLATE NOCASE,
  OGR      TEXT(10)  COLLATE NOCASE,
  LGR      TEXT(255) COLLATE NOCASE
);

-- ---------------------------------------------------------------- seed rows
INSERT INTO tCfg (CFGIX, BIBBEZ, BKZ, TMA, BIBENTL) VALUES (1, 'Bibliothek', 0, 0, 0);
INSERT INTO tCfg (CFGIX, BIBBEZ, BKZ, BIBENTL)      VALUES (2, '++MikroBibNet++', 0, 0);

INSERT INTO tAkt (AKTNAM, AKTSTART, AKTEND, AKTAKT)
  VALUES ('keine Aktion', '2000-01-01 00:00:00', '2000-01-01 00:00:00', 0);

-- Master data placeholders (one row each; the admin adds real ones and may then delete these).
INSERT INTO tOgr    (OGR, OGRBEM, RESD)               VALUES ('ALLG', 'Allgemein', 3);
INSERT INTO tMedArt (MART)                            VALUES ('Buch');
INSERT INTO tSys    (SYS, SYSBEM, OGR, MART, MAHN1, MAHN2, SYSJK, SYSMK, BEZB1N, BEZB2N, BEZB1A, BEZB2A)
                                                      VALUES ('ALLG', 'Allgemein', 'ALLG', 'Buch', 4, 6, 0, 0, 0, 0, 0, 0);
INSERT INTO tLgr    (LGR, LGRBEM, BEZMP, AKTMP)       VALUES ('A', 'Allgemein', 1.0, 1.0);
INSERT INTO tPlz    (ORT, PLZ, GEMEINDE)              VALUES ('Musterort', 1000, NULL);

