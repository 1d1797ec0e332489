-- Projekty.mdb: the per-project tables, empty (SQLite). make-data.sh builds UrsaProjekty.mdb and
-- UrsaSelnezaProjekty.mdb from this file. SINGLE would read back as String through ODBC, so Single columns are REAL;
-- key columns keep their exact spelling (DBE compares them case-sensitively).
CREATE TABLE Projekt (PK_Projekt INTEGER PRIMARY KEY AUTOINCREMENT, Nazev_projektu VARCHAR(255),
  Datum_Vytvoreni DATETIME DEFAULT (datetime('now','localtime')), Mustr BOOLEAN DEFAULT 0, Vypocet_Q DOUBLE, Vypocet_U DOUBLE);
CREATE TABLE Projekt_Vrstvy (Pk_Projekt_Vrstvy INTEGER PRIMARY KEY AUTOINCREMENT, Fk_projekt INTEGER, Cislo_Vrstvy INTEGER,
  Fk_Material INTEGER, Material_Vrstvy VARCHAR(50), Tloustka_Vrstvy DOUBLE, Souc_Tepelne_Vodivosti DOUBLE, Fak_Dif_Odporu DOUBLE,
  Sd DOUBLE, ed DOUBLE, eh DOUBLE, Vlhkost REAL, Hustota REAL, Cena_Izolace REAL, Kr_Roztec DOUBLE, Kr_Sirka_Jedne DOUBLE,
  Kr_LDreva DOUBLE, Kr_MDreva DOUBLE, Kr_VlhkostDreva DOUBLE, Kr_Hustota_Dreva REAL, Kr_Vyska VARCHAR(50), Kr_Typ_Izolace REAL,
  Kr_LIzolace VARCHAR(50), Kr_MIzolace VARCHAR(50), Kr_Tloustka_Izolace DOUBLE, Kr_Mezera DOUBLE, Kr_Parobrzda REAL,
  Kr_Sd_Parobrzda REAL, Kr_Cena_Izolace REAL, Lat_LDreva DOUBLE, Lat_MDreva REAL, Lat_VlhkostDreva REAL, Lat_Hustota_Dreva REAL,
  Lat_Roztec DOUBLE, Lat_Sirka_Jedne DOUBLE, Lat_LIzolace VARCHAR(50), Lat_MIzolace VARCHAR(50), Lat_Typ_Izolace INTEGER,
  Lat_Tloustka_Izolace DOUBLE, Lat_Cena_Izolace DOUBLE, UserDef1 INTEGER, UserDef2 INTEGER, Cena INTEGER);
CREATE TABLE Projekt_Ekonomika (Pk_Ekonomika INTEGER PRIMARY KEY AUTOINCREMENT, Fk_Projekt DOUBLE, Cena_Tepla DOUBLE,
  Cena_Tepla_MJ DOUBLE, Ucinnost VARCHAR(50), Rocni_Rust_Tepla DOUBLE, Zivotnost DOUBLE, Plocha_Strechy DOUBLE, t_intVzduch REAL,
  t_ext REAL, Delka_Otop_Obdobi REAL, CenaIzolaceStrechy REAL, SoucHodnotaNakladu REAL, dummy DOUBLE, Info TEXT, nadmVyska INTEGER,
  tem VARCHAR(50), Lokalita VARCHAR(50), Oblast SMALLINT, Exterier VARCHAR(100), Vytapeni VARCHAR(50), RhTrida VARCHAR(50),
  RhInt VARCHAR(50), Te_n VARCHAR(50), Ti_n VARCHAR(50), TypZemina VARCHAR(50), LambdaZemina VARCHAR(50), cRoZemina VARCHAR(50),
  CelkW VARCHAR(50), ObvodKce VARCHAR(50), T_Prum_Anual VARCHAR(50), T_Amp_Anual VARCHAR(50), Inflace REAL, Urok REAL, Uver DOUBLE,
  Doba_splatnosti_uveru REAL, Udrzba REAL, Diskont REAL);
CREATE TABLE Klima_Vypocet (Pk_Klima_Vypocet INTEGER PRIMARY KEY AUTOINCREMENT, Fk_Projekt INTEGER, Dimenze2D BOOLEAN,
  Dimenze3D BOOLEAN, Je_Sorpce BOOLEAN, Rse VARCHAR(50), Rsi VARCHAR(50), Teplota2D BOOLEAN, Teplota3D BOOLEAN,
  Bilance13788 BOOLEAN, Bilance730540 BOOLEAN, BilanceOkraj BOOLEAN, BilanceOkraj2D BOOLEAN, Typ_Kce SMALLINT,
  Cyklus_Let INTEGER, BilanceOkraj3D BOOLEAN);
CREATE TABLE Klima_VypoctoveHodnoty (Pk_Klima_Vyp INTEGER PRIMARY KEY AUTOINCREMENT, t_ext DOUBLE, t_int DOUBLE, Rh_ext DOUBLE,
  Rh_int DOUBLE, Rse DOUBLE, Rsi DOUBLE, Fk_Klima_Header INTEGER, Fk_Projekt INTEGER);
CREATE TABLE Klima13788 (Pk_Klima INTEGER PRIMARY KEY AUTOINCREMENT, Mesic_Cislo INTEGER, Mesic_Text VARCHAR(50), t_ext DOUBLE,
  t_int DOUBLE, Rh_ext DOUBLE, Rh_int DOUBLE, Rse DOUBLE, Rsi DOUBLE, Fk_Klima_Header INTEGER, Fk_Projekt INTEGER);
CREATE TABLE Klima730540 (Pk_Klima INTEGER PRIMARY KEY AUTOINCREMENT, "Období_Cislo" INTEGER, Pocet_Dni REAL, t_ext DOUBLE,
  t_int DOUBLE, Rh_ext DOUBLE, Rh_int DOUBLE, Rse REAL, Rsi REAL, Fk_Klima_Header INTEGER, Fk_Projekt INTEGER);
