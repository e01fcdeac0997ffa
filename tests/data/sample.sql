-- Sample data for tries and tests: FIRMA1 (source) and FIRMA2 (target) after stubs/services.sh.
--   mariadb --protocol=tcp -h127.0.0.1 -P33306 -usa -pZalvo.2024 < tests/data/sample.sql
-- Deterministic: the tables below are emptied first.
--
-- Current accounts (CARHARGCFLAG 1 = debit +, 2 = credit -; CARHAROZELFIS <> 0 rows are not counted):
--   KOD     all periods FIRMA1 / FIRMA2 / FARK    differs in
--   120.001    1300.00 /  1300.00 /    0.00      - (equal)
--   120.002     500.00 /   600.00 / -100.00      2026-03 only
--   120.003     300.00 /     0.00 /  300.00      2026-01 only
--   320.001   -1200.00 / -1000.00 / -200.00      2025-11 only
--   (320.009 is a card in FIRMA2 only, so FrmFarkList does not list it)
-- Ledger accounts (MUHHARBATIPI 1 = debit +, 2 = credit -; MUHHAROZELFLAG <> 0 rows are not counted):
--   KOD     all periods FIRMA1 / FIRMA2 / FARK    differs in
--   100.01      600.00 /   600.00 /    0.00      - (equal)
--   102.01     2500.00 /  2000.00 /  500.00      2025-12 only
--   120.01      400.00 /   450.00 /  -50.00      2026-02 only
--   600.01    -3500.00 / -3000.00 / -500.00      2025-12 only

-- ---------------------------------------------------------------- FIRMA1 (source)
USE FIRMA1;
DELETE FROM CARKART;
DELETE FROM CARHAR;
DELETE FROM MUHHESAP;
DELETE FROM MUHHAR;

INSERT INTO CARKART (CARKOD, CARUNVAN, CARSEVIYE, CARKAYITKULKOD) VALUES
('120.001', 'ALFA TİCARET LTD. ŞTİ.', 0, 'ADMIN'),
('120.002', 'BETA GIDA A.Ş.', 0, 'ADMIN'),
('120.003', 'GAMA İNŞAAT', 0, 'ADMIN'),
('320.001', 'DELTA SANAYİ A.Ş.', 0, 'ADMIN');

INSERT INTO CARHAR (CARHARREFNO, CARHARTAR, CARHARCARKOD, CARHARGCFLAG, CARHARTUTAR, CARHAROZELFIS,
                    CARHAROZELKOD1, CARHARACIKLAMA1, CARHARSEVIYE, CARHARKAYITKULKOD, CARHARKAYITTARIH) VALUES
(1001, '2025-12-15', '120.001', 1, 1000.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2025-12-15 10:00:00'),
(1002, '2026-01-10', '120.001', 1,  500.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2026-01-10 10:00:00'),
(1003, '2026-02-05', '120.001', 2,  200.00, 0, NULL, 'Tahsilat',       0, 'ADMIN', '2026-02-05 10:00:00'),
(1004, '2026-01-10', '120.001', 1,  999.00, 1, NULL, 'Özel fiş',       0, 'ADMIN', '2026-01-10 11:00:00'),
(1005, '2025-06-30', '120.002', 1,  750.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2025-06-30 10:00:00'),
(1006, '2026-01-20', '120.002', 2,  250.00, 0, NULL, 'Tahsilat',       0, 'ADMIN', '2026-01-20 10:00:00'),
(1007, '2026-01-15', '120.003', 1,  300.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2026-01-15 10:00:00'),
(1008, '2025-11-11', '320.001', 2, 1200.00, 0, NULL, 'Alış faturası',  0, 'ADMIN', '2025-11-11 10:00:00');

INSERT INTO MUHHESAP (MUHKOD, MUHADI1, MUHSEVIYE, MUHKAYITKULKOD) VALUES
('100.01', 'KASA', 0, 'ADMIN'),
('102.01', 'BANKALAR', 0, 'ADMIN'),
('120.01', 'ALICILAR', 0, 'ADMIN'),
('600.01', 'YURTİÇİ SATIŞLAR', 0, 'ADMIN');

INSERT INTO MUHHAR (MUHHARREFNO, MUHHARTAR, MUHHARMUHKOD, MUHHARBATIPI, MUHHARTUTAR, MUHHAROZELFLAG,
                    MUHHARACIKLAMA1, MUHHARSEVIYE, MUHHARKAYITKULKOD, MUHHARKAYITTARIH) VALUES
(2001, '2026-01-05', '100.01', 1, 1000.00, 0, 'Peşin satış', 0, 'ADMIN', '2026-01-05 09:00:00'),
(2001, '2026-01-05', '600.01', 2, 1000.00, 0, 'Peşin satış', 0, 'ADMIN', '2026-01-05 09:00:00'),
(2002, '2026-02-10', '120.01', 1,  400.00, 0, 'Virman',      0, 'ADMIN', '2026-02-10 09:00:00'),
(2002, '2026-02-10', '100.01', 2,  400.00, 0, 'Virman',      0, 'ADMIN', '2026-02-10 09:00:00'),
(2003, '2025-12-31', '102.01', 1, 2500.00, 0, 'Vadeli satış', 0, 'ADMIN', '2025-12-31 09:00:00'),
(2003, '2025-12-31', '600.01', 2, 2500.00, 0, 'Vadeli satış', 0, 'ADMIN', '2025-12-31 09:00:00'),
(2004, '2026-02-10', '102.01', 1, 7777.00, 1, 'Özel fiş',    0, 'ADMIN', '2026-02-10 09:30:00');

-- ---------------------------------------------------------------- FIRMA2 (target)
USE FIRMA2;
DELETE FROM CARKART;
DELETE FROM CARHAR;
DELETE FROM MUHHESAP;
DELETE FROM MUHHAR;

INSERT INTO CARKART (CARKOD, CARUNVAN, CARSEVIYE, CARKAYITKULKOD) VALUES
('120.001', 'ALFA TİCARET LTD. ŞTİ.', 0, 'ADMIN'),
('120.002', 'BETA GIDA A.Ş.', 0, 'ADMIN'),
('120.003', 'GAMA İNŞAAT', 0, 'ADMIN'),
('320.001', 'DELTA SANAYİ A.Ş.', 0, 'ADMIN'),
('320.009', 'OMEGA LOJİSTİK', 0, 'ADMIN');

INSERT INTO CARHAR (CARHARREFNO, CARHARTAR, CARHARCARKOD, CARHARGCFLAG, CARHARTUTAR, CARHAROZELFIS,
                    CARHAROZELKOD1, CARHARACIKLAMA1, CARHARSEVIYE, CARHARKAYITKULKOD, CARHARKAYITTARIH) VALUES
(5001, '2025-12-15', '120.001', 1, 1000.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2025-12-15 10:05:00'),
(5002, '2026-01-10', '120.001', 1,  500.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2026-01-10 10:05:00'),
(5003, '2026-02-05', '120.001', 2,  200.00, 0, NULL, 'Tahsilat',       0, 'ADMIN', '2026-02-05 10:05:00'),
(5004, '2025-06-30', '120.002', 1,  750.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2025-06-30 10:05:00'),
(5005, '2026-01-20', '120.002', 2,  250.00, 0, NULL, 'Tahsilat',       0, 'ADMIN', '2026-01-20 10:05:00'),
(5006, '2026-03-03', '120.002', 1,  100.00, 0, NULL, 'Satış faturası', 0, 'ADMIN', '2026-03-03 10:05:00'),
(5007, '2025-11-11', '320.001', 2, 1000.00, 0, NULL, 'Alış faturası',  0, 'ADMIN', '2025-11-11 10:05:00'),
(5008, '2026-04-01', '320.009', 2,  123.45, 0, NULL, 'Alış faturası',  0, 'ADMIN', '2026-04-01 10:05:00');

INSERT INTO MUHHESAP (MUHKOD, MUHADI1, MUHSEVIYE, MUHKAYITKULKOD) VALUES
('100.01', 'KASA', 0, 'ADMIN'),
('102.01', 'BANKALAR', 0, 'ADMIN'),
('120.01', 'ALICILAR', 0, 'ADMIN'),
('600.01', 'YURTİÇİ SATIŞLAR', 0, 'ADMIN');

INSERT INTO MUHHAR (MUHHARREFNO, MUHHARTAR, MUHHARMUHKOD, MUHHARBATIPI, MUHHARTUTAR, MUHHAROZELFLAG,
                    MUHHARACIKLAMA1, MUHHARSEVIYE, MUHHARKAYITKULKOD, MUHHARKAYITTARIH) VALUES
(6001, '2026-01-05', '100.01', 1, 1000.00, 0, 'Peşin satış', 0, 'ADMIN', '2026-01-05 09:05:00'),
(6001, '2026-01-05', '600.01', 2, 1000.00, 0, 'Peşin satış', 0, 'ADMIN', '2026-01-05 09:05:00'),
(6002, '2026-02-10', '120.01', 1,  400.00, 0, 'Virman',      0, 'ADMIN', '2026-02-10 09:05:00'),
(6002, '2026-02-10', '100.01', 2,  400.00, 0, 'Virman',      0, 'ADMIN', '2026-02-10 09:05:00'),
(6003, '2025-12-31', '102.01', 1, 2000.00, 0, 'Vadeli satış', 0, 'ADMIN', '2025-12-31 09:05:00'),
(6003, '2025-12-31', '600.01', 2, 2000.00, 0, 'Vadeli satış', 0, 'ADMIN', '2025-12-31 09:05:00'),
(6004, '2026-02-20', '120.01', 1,   50.00, 0, 'Düzeltme',    0, 'ADMIN', '2026-02-20 09:05:00');
