-- SYROVEL dictionary data (T-SQL), loaded after schema.sql: the administrator account, a few
-- courts, the usc_kody lists the D-R1/D-S1 cards load, a few countries, and a small sample of
-- voivodeships, districts, communes, localities and registry offices (TERYT layout, not an
-- official extract). Batches are separated by GO lines.

-- Administrator: login admin, password admin (plain text, as frmLogowanie compares it),
-- grupa 1 = Administrator, system account, password does not expire.
INSERT INTO uzytkownicy (identyfikator, haslo, grupa, nazwa, data_utworzenia, data_zmiany, konto_systemowe, wygasa)
VALUES ('admin', 'admin', 1, 'Administrator', '2024-01-01T00:00:00', '2024-01-01T00:00:00', 1, 0)
GO

-- Courts with departments; ozn_wydz 'RC' lets the card offer both RC and -C, any other mark -C.
INSERT INTO sady (symbol, nr_wydz, ozn_wydz, nr_woj, nazwa, id_msc) VALUES
('SOWA', '1', 'C', '14', 'Sąd Okręgowy w Warszawie, I Wydział Cywilny', 918123),
('SOWA', '3', 'RC', '14', 'Sąd Okręgowy w Warszawie, III Wydział Cywilny Rodzinny', 918123),
('SOKR', '1', 'C', '12', 'Sąd Okręgowy w Krakowie, I Wydział Cywilny', 950463),
('SOKR', '11', 'RC', '12', 'Sąd Okręgowy w Krakowie, XI Wydział Cywilny Rodzinny', 950463),
('SOWR', '13', 'RC', '02', 'Sąd Okręgowy we Wrocławiu, XIII Wydział Cywilny Rodzinny', 986283)
GO

-- Voivodeships, districts and communes (TERC).
INSERT INTO terc (woj, pow, gmi, rodz, nazwa, nazwa_dod, stan_na) VALUES
('02', NULL, NULL, NULL, 'DOLNOŚLĄSKIE', 'województwo', '2024-01-01T00:00:00'),
('12', NULL, NULL, NULL, 'MAŁOPOLSKIE', 'województwo', '2024-01-01T00:00:00'),
('14', NULL, NULL, NULL, 'MAZOWIECKIE', 'województwo', '2024-01-01T00:00:00'),
('02', '64', NULL, NULL, 'Wrocław', 'miasto na prawach powiatu', '2024-01-01T00:00:00'),
('12', '61', NULL, NULL, 'Kraków', 'miasto na prawach powiatu', '2024-01-01T00:00:00'),
('14', '18', NULL, NULL, 'piaseczyński', 'powiat', '2024-01-01T00:00:00'),
('14', '65', NULL, NULL, 'Warszawa', 'miasto stołeczne, na prawach powiatu', '2024-01-01T00:00:00'),
('02', '64', '01', '1', 'Wrocław', 'gmina miejska', '2024-01-01T00:00:00'),
('12', '61', '01', '1', 'Kraków', 'gmina miejska', '2024-01-01T00:00:00'),
('14', '18', '03', '2', 'Lesznowola', 'gmina wiejska', '2024-01-01T00:00:00'),
('14', '65', '01', '1', 'Warszawa', 'gmina miejska, miasto stołeczne', '2024-01-01T00:00:00')
GO

-- Localities (SIMC).
INSERT INTO simc (sym, woj, pow, gmi, rodz_gmi, rm, mz, nazwa, sympod, stan_na) VALUES
('0986283', '02', '64', '01', '1', '96', '1', 'Wrocław', '0986283', '2024-01-01T00:00:00'),
('0950463', '12', '61', '01', '1', '96', '1', 'Kraków', '0950463', '2024-01-01T00:00:00'),
('0918123', '14', '65', '01', '1', '96', '1', 'Warszawa', '0918123', '2024-01-01T00:00:00'),
('0016310', '14', '18', '03', '2', '01', '1', 'Lesznowola', '0016310', '2024-01-01T00:00:00'),
('0016510', '14', '18', '03', '2', '01', '1', 'Mysiadło', '0016510', '2024-01-01T00:00:00')
GO

-- Registry offices.
INSERT INTO usc_gs_usc (kodusc, nr_woj, nazwa) VALUES
('0264011', '02', 'Urząd Stanu Cywilnego we Wrocławiu'),
('1261011', '12', 'Urząd Stanu Cywilnego w Krakowie'),
('1418032', '14', 'Urząd Stanu Cywilnego w Lesznowoli'),
('1465011', '14', 'Urząd Stanu Cywilnego m.st. Warszawy')
GO

-- Countries: 616 Poland first; 997 (bezpaństwowiec) only for citizenship, as the residence
-- lists leave it out; 999 undetermined, in both lists.
INSERT INTO kraje (symbol, nazwa, nazwapl, sort, obyw) VALUES
('616', 'POLSKA', 'Polska', 1, 1),
('276', 'NIEMCY', 'Niemcy', 2, 1),
('804', 'UKRAINA', 'Ukraina', 2, 1),
('826', 'WIELKA BRYTANIA', 'Wielka Brytania', 2, 1),
('840', 'STANY ZJEDNOCZONE AMERYKI', 'Stany Zjednoczone Ameryki', 2, 1),
('997', 'BEZPAŃSTWOWIEC', 'bezpaństwowiec', 3, 1),
('999', 'NIEUSTALONY', 'nieustalone', 3, 1)
GO

-- 1: kto złożył wniosek o powierzenie wykonania władzy rodzicielskiej.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(1, '1', 'mąż', 1),
(1, '2', 'żona', 2),
(1, '3', 'oboje małżonkowie', 3),
(1, '4', 'żaden z małżonków', 4)
GO

-- 2: tak / nie (separacja, porozumienie, wspólny lokal); "1" = tak is what the code tests.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(2, '1', 'tak', 1),
(2, '2', 'nie', 2)
GO

-- 3: kto wniósł powództwo; "1" is paired with the man's fields, "2" with the woman's.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(3, '1', 'mąż', 1),
(3, '2', 'żona', 2),
(3, '3', 'oboje małżonkowie (wspólny wniosek)', 3)
GO

-- 4: z czyjej winy.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(4, '1', 'z winy męża', 1),
(4, '2', 'z winy żony', 2),
(4, '3', 'z winy obojga małżonków', 3),
(4, '4', 'bez orzekania o winie', 4)
GO

-- 6: orzeczenie rozwodu nastąpiło z powództwa.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(6, '1', 'głównego', 1),
(6, '2', 'wzajemnego', 2),
(6, '3', 'głównego i wzajemnego', 3)
GO

-- 7: przyczyny rozkładu pożycia, ordered by sort; "N" (no further cause) only for causes 2 and 3.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(7, '1', 'niedochowanie wierności małżeńskiej', 1),
(7, '2', 'nadużywanie alkoholu', 2),
(7, '3', 'naganny stosunek do członków rodziny', 3),
(7, '4', 'nieporozumienia na tle finansowym', 4),
(7, '5', 'trudności mieszkaniowe', 5),
(7, '6', 'niezgodność charakterów', 6),
(7, 'A', 'inne przyczyny', 7),
(7, 'N', 'brak dalszych przyczyn', 99)
GO

-- 9: wykształcenie ukończone; "N" nieustalone.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(9, '1', 'wyższe', 1),
(9, '2', 'policealne', 2),
(9, '3', 'średnie zawodowe', 3),
(9, '4', 'średnie ogólnokształcące', 4),
(9, '5', 'gimnazjalne', 5),
(9, '6', 'zasadnicze zawodowe', 6),
(9, '7', 'podstawowe ukończone', 7),
(9, '8', 'podstawowe nieukończone i bez wykształcenia szkolnego', 8),
(9, 'N', 'nieustalone', 9)
GO

-- 901: komu powierzono władzę rodzicielską; "0" fills unused slots, "4" needs two children.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(901, '0', 'nie dotyczy', 0),
(901, '1', 'matce', 1),
(901, '2', 'ojcu', 2),
(901, '3', 'obojgu rodzicom', 3),
(901, '4', 'dzieci rozdzielono między rodziców', 4),
(901, '5', 'innej osobie lub rodzinie zastępczej', 5),
(901, '6', 'placówce opiekuńczo-wychowawczej', 6)
GO

-- 902: orzeczenie sądu o mieszkaniu; "N" when the spouses had no common dwelling.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(902, '1', 'pozostawił mieszkanie do wspólnego używania', 1),
(902, '2', 'orzekł o podziale mieszkania', 2),
(902, '3', 'przyznał mieszkanie jednemu z małżonków', 3),
(902, '4', 'orzekł eksmisję jednego z małżonków', 4),
(902, 'N', 'nie dotyczy', 5)
GO

-- 903: status na rynku pracy (A, B, C, D, N) and źródło utrzymania (0-7, A, B, C, X, N);
-- one row per code serves both lists.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(903, 'A', 'pracujący', 1),
(903, 'B', 'bezrobotny', 2),
(903, 'C', 'bierny zawodowo', 3),
(903, 'D', 'inna sytuacja', 4),
(903, '0', 'na utrzymaniu innych osób', 10),
(903, '1', 'praca najemna', 11),
(903, '2', 'praca na własny rachunek', 12),
(903, '3', 'praca w gospodarstwie rolnym', 13),
(903, '4', 'praca dorywcza', 14),
(903, '5', 'emerytura', 15),
(903, '6', 'renta', 16),
(903, '7', 'zasiłek lub inne świadczenie', 17),
(903, 'X', 'inne źródło', 18),
(903, 'N', 'nieustalony', 99)
GO

-- 904: dział karty D-S1 (FrmSeparacje dzial); "1" requires claimant, fault and causes.
INSERT INTO usc_kody (grupa, kod_nume, nazwa, sort) VALUES
(904, '1', 'Dział 1 - orzeczenie separacji', 1),
(904, '2', 'Dział 2 - zniesienie separacji', 2)
GO
