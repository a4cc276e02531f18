-- SYROVEL database schema (T-SQL): every table and view the program's code reads or writes.
-- Run on an empty database, then data.sql. Batches are separated by GO lines.
-- Codes that the forms hold as strings (combo values, case reference parts) are varchar;
-- flags and numbers that the code reads into Integer or compares with numbers are int.

-- Users (Logowanie frmLogowanie/frmZmianaHasla, Konfiguracja frmKonfiguracja).
-- grupa: 0 = Operator, 1 = Administrator; konto_systemowe = 1 marks the account that cannot be
-- deleted; wygasa = 1 makes the password expire 30 days after data_zmiany. haslo is compared as
-- typed (plain text).
CREATE TABLE uzytkownicy (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    identyfikator varchar(50) NOT NULL,
    haslo varchar(50) NOT NULL,
    grupa int NOT NULL DEFAULT 0,
    nazwa varchar(100) NULL,
    data_utworzenia datetime NULL,
    data_zmiany datetime NULL,
    konto_systemowe int NOT NULL DEFAULT 0,
    wygasa int NOT NULL DEFAULT 0
)
GO

-- Courts and their departments (Sady frmSady; Court.cs also reads id_msc).
-- nr_woj is the 2-character TERYT voivodeship code (terc.woj); id_msc the SIMC symbol of the seat.
CREATE TABLE sady (
    symbol varchar(10) NOT NULL,
    nr_wydz varchar(10) NOT NULL,
    ozn_wydz varchar(5) NOT NULL,
    nr_woj varchar(2) NOT NULL,
    nazwa varchar(150) NOT NULL,
    id_msc int NULL,
    PRIMARY KEY (symbol, nr_wydz)
)
GO

-- Territorial division, TERC layout of TERYT: a voivodeship row has pow, gmi and rodz NULL,
-- a district row has gmi and rodz NULL. woj + pow + gmi + rodz is the 7-character commune code
-- stored in rozwody.zamm / zamk.
CREATE TABLE terc (
    woj varchar(2) NOT NULL,
    pow varchar(2) NULL,
    gmi varchar(2) NULL,
    rodz varchar(1) NULL,
    nazwa varchar(100) NOT NULL,
    nazwa_dod varchar(100) NULL,
    stan_na datetime NULL
)
GO

-- Localities, SIMC layout of TERYT: sym is the 7-character locality symbol stored in
-- rozwody.sym_zamm / sym_zamk; woj + pow + gmi + rodz_gmi is its commune code.
CREATE TABLE simc (
    sym varchar(7) NOT NULL PRIMARY KEY,
    woj varchar(2) NOT NULL,
    pow varchar(2) NOT NULL,
    gmi varchar(2) NOT NULL,
    rodz_gmi varchar(1) NOT NULL,
    rm varchar(2) NULL,
    mz varchar(1) NULL,
    nazwa varchar(100) NOT NULL,
    sympod varchar(7) NULL,
    stan_na datetime NULL
)
GO

-- Voivodeship name of each court department (FrmRozwody_Load: nazwa_woj by symbol, nr_wydz).
CREATE VIEW vw_sady_wojewodztwa AS
SELECT s.symbol, s.nr_wydz, s.ozn_wydz, s.nazwa, s.nr_woj, t.nazwa AS nazwa_woj
FROM sady s
JOIN terc t ON t.woj = s.nr_woj
WHERE t.pow IS NULL
GO

-- Dictionaries of the D-R1/D-S1 cards: grupa picks the list, kod_nume is the stored code,
-- sort orders group 7. Groups: 1 wniosek, 2 tak/nie, 3 powództwo, 4 wina, 6 orzeczenie
-- z powództwa, 7 przyczyny, 9 wykształcenie, 901 władza rodzicielska, 902 mieszkanie,
-- 903 status na rynku pracy / źródło utrzymania, 904 dział karty D-S1.
CREATE TABLE usc_kody (
    grupa int NOT NULL,
    kod_nume varchar(3) NOT NULL,
    nazwa varchar(200) NOT NULL,
    sort int NULL,
    PRIMARY KEY (grupa, kod_nume)
)
GO

-- Countries: symbol is the numeric code as text (compared with 997 and joined with strings);
-- obyw = 1 offers the country as a citizenship.
CREATE TABLE kraje (
    symbol varchar(3) NOT NULL PRIMARY KEY,
    nazwa varchar(100) NOT NULL,
    nazwapl varchar(100) NOT NULL,
    sort int NOT NULL DEFAULT 2,
    obyw int NOT NULL DEFAULT 1
)
GO

-- Registry offices (USC): kodusc is stored in rozwody.idusc, nr_woj is terc.woj.
CREATE TABLE usc_gs_usc (
    kodusc varchar(10) NOT NULL PRIMARY KEY,
    nr_woj varchar(2) NOT NULL,
    nazwa varchar(150) NOT NULL
)
GO

-- D-R1 divorce cards: the columns FrmRozwody.Dokument.vb laduj_dokument reads.
CREATE TABLE rozwody (
    siedzs varchar(10) NOT NULL,
    nr_wydz varchar(10) NOT NULL,
    ozn_wydz varchar(5) NOT NULL,
    nr_spr varchar(5) NOT NULL,
    rok_spr varchar(4) NOT NULL,
    rok int NULL,
    kw varchar(1) NULL,
    rezerwa1 varchar(100) NULL,
    rezerwa2 varchar(100) NULL,
    rezerwa3 varchar(100) NULL,
    dwyr datetime NULL,
    dupr datetime NULL,
    dpow datetime NULL,
    dmal datetime NULL,
    idusc varchar(10) NULL,
    idaktm_rk varchar(4) NULL,
    idaktm_nr varchar(6) NULL,
    idaktm_busc varchar(25) NULL,
    wniosek varchar(3) NULL,
    sep varchar(3) NULL,
    dsep datetime NULL,
    pow varchar(3) NULL,
    win varchar(3) NULL,
    orzr varchar(3) NULL,
    przy1 varchar(3) NULL,
    przy2 varchar(3) NULL,
    przy3 varchar(3) NULL,
    ld int NULL,
    dur1 datetime NULL,
    dur2 datetime NULL,
    dur3 datetime NULL,
    dur4 datetime NULL,
    dur5 datetime NULL,
    dur6 datetime NULL,
    dur7 datetime NULL,
    dur8 datetime NULL,
    wl1 varchar(3) NULL,
    wl2 varchar(3) NULL,
    wl3 varchar(3) NULL,
    porozumienie varchar(3) NULL,
    ali int NULL,
    lok varchar(3) NULL,
    orzm varchar(3) NULL,
    durm datetime NULL,
    pesm varchar(11) NULL,
    wym varchar(3) NULL,
    statusm varchar(3) NULL,
    zum varchar(3) NULL,
    zammz varchar(3) NULL,
    zamm varchar(7) NULL,
    sym_zamm varchar(7) NULL,
    sobym varchar(3) NULL,
    durk datetime NULL,
    pesk varchar(11) NULL,
    wyk varchar(3) NULL,
    statusk varchar(3) NULL,
    zuk varchar(3) NULL,
    zamkz varchar(3) NULL,
    zamk varchar(7) NULL,
    sym_zamk varchar(7) NULL,
    sobyk varchar(3) NULL,
    PRIMARY KEY (siedzs, nr_wydz, ozn_wydz, nr_spr, rok_spr)
)
GO

-- D-S1 separation cards: the rozwody columns of the fields FrmSeparacje has (it has no
-- czy_separacja, data_orz_sep, data_uprawo_wyroku, orzecz_pow, so no sep, dsep, dupr, orzr),
-- plus dzial (usc_kody grupa 904: "1" orzeczenie separacji, "2" zniesienie separacji).
CREATE TABLE separacje (
    siedzs varchar(10) NOT NULL,
    nr_wydz varchar(10) NOT NULL,
    ozn_wydz varchar(5) NOT NULL,
    nr_spr varchar(5) NOT NULL,
    rok_spr varchar(4) NOT NULL,
    rok int NULL,
    kw varchar(1) NULL,
    dzial varchar(3) NULL,
    rezerwa1 varchar(100) NULL,
    rezerwa2 varchar(100) NULL,
    rezerwa3 varchar(100) NULL,
    dwyr datetime NULL,
    dpow datetime NULL,
    dmal datetime NULL,
    idusc varchar(10) NULL,
    idaktm_rk varchar(4) NULL,
    idaktm_nr varchar(6) NULL,
    idaktm_busc varchar(25) NULL,
    wniosek varchar(3) NULL,
    pow varchar(3) NULL,
    win varchar(3) NULL,
    przy1 varchar(3) NULL,
    przy2 varchar(3) NULL,
    przy3 varchar(3) NULL,
    ld int NULL,
    dur1 datetime NULL,
    dur2 datetime NULL,
    dur3 datetime NULL,
    dur4 datetime NULL,
    dur5 datetime NULL,
    dur6 datetime NULL,
    dur7 datetime NULL,
    dur8 datetime NULL,
    wl1 varchar(3) NULL,
    wl2 varchar(3) NULL,
    wl3 varchar(3) NULL,
    porozumienie varchar(3) NULL,
    ali int NULL,
    lok varchar(3) NULL,
    orzm varchar(3) NULL,
    durm datetime NULL,
    pesm varchar(11) NULL,
    wym varchar(3) NULL,
    statusm varchar(3) NULL,
    zum varchar(3) NULL,
    zammz varchar(3) NULL,
    zamm varchar(7) NULL,
    sym_zamm varchar(7) NULL,
    sobym varchar(3) NULL,
    durk datetime NULL,
    pesk varchar(11) NULL,
    wyk varchar(3) NULL,
    statusk varchar(3) NULL,
    zuk varchar(3) NULL,
    zamkz varchar(3) NULL,
    zamk varchar(7) NULL,
    sym_zamk varchar(7) NULL,
    sobyk varchar(3) NULL,
    PRIMARY KEY (siedzs, nr_wydz, ozn_wydz, nr_spr, rok_spr)
)
GO
