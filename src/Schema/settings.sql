-- Schema of the settings file (Common.ObredexAcName beside the program), which the program
-- opens through System.Data.OleDb. Off Windows that is the stand-in in stubs/OleDb, on SQLite;
-- the start script creates the file where it is missing:  sqlite3 FILE < src/Schema/settings.sql
-- Table and column names are not case-sensitive (as in Access), so AYARLAR also serves FrmSistem's
-- "ayarlar(kaynak,hedef,caba)". Yes/No fields are BIT (read back as Boolean), default No as in
-- Access. No rows: FrmSistem and FrmParametreler write them.

-- One row: the connection settings (FrmSistem).
CREATE TABLE IF NOT EXISTS sistem (
    kaynak      TEXT,
    hedef       TEXT,
    master      TEXT,
    cabavt      TEXT,
    servername  TEXT,
    sqlusername TEXT,
    sqlpassword TEXT
);

-- One row: the transfer parameters (FrmParametreler), columns in the order of its INSERT.
CREATE TABLE IF NOT EXISTS AYARLAR (
    ftaktarim         BIT NOT NULL DEFAULT 0,
    ftsaha            TEXT,
    ftdeger           TEXT,
    muhaktarim        BIT NOT NULL DEFAULT 0,
    muhsaha           TEXT,
    muhdeger          TEXT,
    kaynak            TEXT,
    hedef             TEXT,
    caba              TEXT,
    otomatikcalis     BIT NOT NULL DEFAULT 0,
    kaybilsistem      BIT NOT NULL DEFAULT 0,
    kaybilkulkod      TEXT,
    sevnosistem       BIT NOT NULL DEFAULT 0,
    sevno             INTEGER,
    stkkartaktarim    BIT NOT NULL DEFAULT 0,
    hizkartaktarim    BIT NOT NULL DEFAULT 0,
    muhkartaktarim    BIT NOT NULL DEFAULT 0,
    carkartaktarim    BIT NOT NULL DEFAULT 0,
    kaskartaktarim    BIT NOT NULL DEFAULT 0,
    bankartaktarim    BIT NOT NULL DEFAULT 0,
    csnaktarim        BIT NOT NULL DEFAULT 0,
    kartkaybilsistem  BIT NOT NULL DEFAULT 0,
    kartkaybilkulkod  TEXT,
    kartsevnosistem   BIT NOT NULL DEFAULT 0,
    kartsevno         INTEGER,
    stkkartdegistir   BIT NOT NULL DEFAULT 0,
    carkartdegistir   BIT NOT NULL DEFAULT 0,
    muhkartdegistir   BIT NOT NULL DEFAULT 0,
    kaskartdegistir   BIT NOT NULL DEFAULT 0,
    bankartdegistir   BIT NOT NULL DEFAULT 0,
    hizkartdegistir   BIT NOT NULL DEFAULT 0,
    kasaktarim        BIT NOT NULL DEFAULT 0,
    kassaha           TEXT,
    kasdeger          TEXT,
    banaktarim        BIT NOT NULL DEFAULT 0,
    bansaha           TEXT,
    bandeger          TEXT,
    csnsaha           TEXT,
    csndeger          TEXT,
    carfisaktarim     BIT NOT NULL DEFAULT 0,
    carfisdeger       TEXT,
    carfissaha        TEXT
);
