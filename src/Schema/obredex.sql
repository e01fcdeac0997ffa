-- The product's own tables, in the database named by Common.ObredexName (ZALVOVAN).
-- Plain SQL; created by stubs/services.sh (on the SQL Server stand-in's MariaDB).

-- One row per transferred voucher: the module and the voucher's ref numbers in the source (...1)
-- and the target (...2) company, per voucher table.
CREATE TABLE IF NOT EXISTS TRANSFERFIS (
    MODUL        INT NULL,
    refno1       INT NULL,
    refno2       INT NULL,
    carrefno1    INT NULL,
    carrefno2    INT NULL,
    carkarrefno1 INT NULL,
    carkarrefno2 INT NULL,
    muhrefno1    INT NULL,
    muhrefno2    INT NULL,
    stkrefno1    INT NULL,
    stkrefno2    INT NULL,
    banrefno1    INT NULL,
    banrefno2    INT NULL,
    kasrefno1    INT NULL,
    kasrefno2    INT NULL,
    csnrefno1    INT NULL,
    csnrefno2    INT NULL,
    bankarrefno1 INT NULL,
    bankarrefno2 INT NULL
);

-- History of each transfer: REFNO is the source ref kept in the module's key column (...1).
CREATE TABLE IF NOT EXISTS TRANSFERHAR (
    TARIH  DATETIME NULL,
    KAYNAK VARCHAR(50) NULL,
    HEDEF  VARCHAR(50) NULL,
    REFNO  INT NULL,
    MODUL  INT NULL
);

-- Card transfers (stock, current account, ledger account, service, bank, cash cards).
CREATE TABLE IF NOT EXISTS TRANSFERKART (
    MODUL  INT NULL,
    KOD    VARCHAR(30) NULL,
    ISLEM  VARCHAR(20) NULL,
    TARIH  DATETIME NULL,
    KAYNAK VARCHAR(50) NULL,
    HEDEF  VARCHAR(50) NULL
);
