-- Materialy.mdb (Czech): materials, price list, settings tables and the links to the per-project tables (SQLite).
-- make-data.sh builds the .mdb from this file. Text columns with numbers hold them with a decimal comma (the program
-- reads them in the Czech culture). Material keys are the same in every language; the calculation switches on some:
-- 8 rafters, 9 battens, 10 closed air layer, 2/6/13/33 state of the air gap between rafters (Kr_Mezera),
-- 29/58/75 sorptive materials. Keys 12, 14-17, 25-27, 35, 36 are the calculation's own cell codes and stay unused.
-- Units: λ W/(m·K), μ -, thickness mm, Sd m, density kg/m3, moisture % by mass; heat capacity c in Popis.
-- Cenik.Tloustka (mm) is whole-number text: the program looks rows up with "Tloustka = <integer>".
CREATE TABLE Material (Pk_Material INTEGER PRIMARY KEY AUTOINCREMENT, Nazev_Materialu VARCHAR(100), Cena INTEGER,
  Souc_Tepelne_Vodivosti VARCHAR(50), Fak_Dif_Odporu VARCHAR(50), ed DOUBLE, eh DOUBLE, Tloustka VARCHAR(50), Sd VARCHAR(50),
  Hustota REAL, Vlhkost REAL, Je_Izolace BOOLEAN, Je_Material BOOLEAN, Je_Folie BOOLEAN, Je_Krokve BOOLEAN, Je_Lat BOOLEAN,
  UserDef1 REAL, UserDef2 INTEGER, Popis VARCHAR(250));
CREATE TABLE Cenik (Pk_Cenik INTEGER PRIMARY KEY AUTOINCREMENT, Fk_Material INTEGER, Nazev VARCHAR(255), Tloustka VARCHAR(50),
  Sirka VARCHAR(50), Delka VARCHAR(50), "Cena (Kc/m2)" DOUBLE, ValidRec BOOLEAN, UserDef1 INTEGER, UserDef2 INTEGER);
CREATE TABLE Config (PK INTEGER PRIMARY KEY AUTOINCREMENT, ParName VARCHAR(50), ParValue TEXT);
CREATE TABLE Version (Pk_Ver INTEGER PRIMARY KEY AUTOINCREMENT, ParamName VARCHAR(50), ParamValue VARCHAR(250));
-- Linked tables (kept as the DAO and ODBC stand-ins read them): Connect = ";DATABASE=<path of the Projekty file>".
-- The program points them at the user's Projekty.mdb when it starts after an installation (fRefreshLinks).
CREATE TABLE MSysLinks (Name TEXT PRIMARY KEY, ForeignName TEXT, Connect TEXT);

INSERT INTO Material (Pk_Material, Nazev_Materialu, Cena, Souc_Tepelne_Vodivosti, Fak_Dif_Odporu, ed, eh, Tloustka, Sd, Hustota,
  Vlhkost, Je_Izolace, Je_Material, Je_Folie, Je_Krokve, Je_Lat, UserDef1, UserDef2, Popis) VALUES
 (2, 'Vzduchová mezera slabě větraná', 0, '0,025', '1', 0.9, 0.9, '40', '0', 1.2, 0, 0, 0, 0, 0, 0, 0, 0,
  'Stav vzduchové mezery nad izolací mezi krokvemi; c = 1010 J/(kg·K)'),
 (6, 'Vzduchová mezera silně větraná dovnitř', 0, '0,025', '1', 0.9, 0.9, '40', '0', 1.2, 0, 0, 0, 0, 0, 0, 0, 0,
  'Stav vzduchové mezery nad izolací mezi krokvemi; c = 1010 J/(kg·K)'),
 (8, 'Krokve', 0, '0,13', '50', 0.9, 0.9, '160', '0', 500, 15, 0, 1, 0, 1, 0, 0, 0,
  'Vrstva krokví s izolací mezi nimi; dřevo smrk napříč vláken, c = 1600 J/(kg·K)'),
 (9, 'Latě', 0, '0,13', '50', 0.9, 0.9, '40', '0', 500, 15, 0, 1, 0, 0, 1, 0, 0,
  'Vrstva latí (kontralatí) s izolací mezi nimi; dřevo smrk, c = 1600 J/(kg·K)'),
 (10, 'Uzavřená vzduchová vrstva', 0, '0,025', '1', 0.9, 0.9, '25', '0', 1.2, 0, 0, 1, 0, 0, 0, 0, 0,
  'Odpor se počítá z emisivit sousedních vrstev; c = 1010 J/(kg·K)'),
 (13, 'Vzduchová mezera silně větraná ven', 0, '0,025', '1', 0.9, 0.9, '40', '0', 1.2, 0, 0, 0, 0, 0, 0, 0, 0,
  'Stav vzduchové mezery nad izolací mezi krokvemi; c = 1010 J/(kg·K)'),
 (33, 'Vzduchová mezera nevětraná', 0, '0,025', '1', 0.9, 0.9, '40', '0', 1.2, 0, 0, 0, 0, 0, 0, 0, 0,
  'Stav vzduchové mezery nad izolací mezi krokvemi; c = 1010 J/(kg·K)'),
 (3, 'Minerální vata skelná', 0, '0,037', '1', 0.9, 0.9, '100', '0', 18, 1, 1, 1, 0, 0, 0, 0, 0,
  'Izolace z minerálních (skelných) vláken v rolích; c = 1030 J/(kg·K)'),
 (4, 'Minerální vata kamenná', 0, '0,038', '1', 0.9, 0.9, '100', '0', 40, 1, 1, 1, 0, 0, 0, 0, 0,
  'Izolace z minerálních (kamenných) vláken v deskách; c = 1030 J/(kg·K)'),
 (11, 'Parozábrana PE fólie', 0, '0,35', '0', 0.9, 0.9, '0,2', '20', 920, 0, 0, 1, 1, 0, 0, 0, 0,
  'Polyetylenová fólie; c = 2200 J/(kg·K)'),
 (18, 'Pojistná hydroizolace difuzně otevřená', 0, '0,22', '0', 0.9, 0.9, '0,6', '0,02', 300, 0, 0, 1, 1, 0, 0, 0, 0,
  'Polypropylenová netkaná textilie s funkční vrstvou; c = 1700 J/(kg·K)'),
 (19, 'Parobrzda', 0, '0,25', '0', 0.9, 0.9, '0,2', '2', 950, 0, 0, 1, 1, 0, 0, 0, 0,
  'Parobrzdná fólie s Sd 2 m; c = 1700 J/(kg·K)'),
 (20, 'Reflexní parozábrana s hliníkovou vrstvou', 0, '0,35', '0', 0.05, 0.9, '0,3', '1500', 950, 0, 0, 1, 1, 0, 0, 0, 0,
  'Fólie s hliníkovou vrstvou, spodní strana nízké emisivity; c = 1700 J/(kg·K)'),
 (29, 'Dřevo smrkové', 0, '0,13', '50', 0.9, 0.9, '24', '0', 500, 15, 0, 1, 0, 0, 0, 0, 0,
  'Prkna, bednění; napříč vláken, c = 1600 J/(kg·K)'),
 (40, 'Sádrokartonová deska', 0, '0,22', '10', 0.9, 0.9, '12,5', '0', 750, 1, 0, 1, 0, 0, 0, 0, 0,
  'c = 1060 J/(kg·K)'),
 (41, 'Pěnový polystyren EPS 100', 0, '0,037', '50', 0.9, 0.9, '100', '0', 20, 0, 1, 1, 0, 0, 0, 0, 0,
  'c = 1270 J/(kg·K)'),
 (42, 'Vápenocementová omítka', 0, '0,99', '19', 0.9, 0.9, '15', '0', 2000, 1, 0, 1, 0, 0, 0, 0, 0,
  'c = 790 J/(kg·K)'),
 (47, 'Asfaltový pás', 0, '0,21', '50000', 0.9, 0.9, '4', '0', 1100, 0, 0, 1, 0, 0, 0, 0, 0,
  'Oxidovaný asfaltový pás s nosnou vložkou; c = 1460 J/(kg·K)'),
 (49, 'Železobeton', 0, '1,58', '29', 0.9, 0.9, '150', '0', 2400, 2, 0, 1, 0, 0, 0, 0, 0,
  'c = 1020 J/(kg·K)'),
 (58, 'Dřevovláknitá izolační deska', 0, '0,043', '5', 0.9, 0.9, '60', '0', 160, 10, 1, 1, 0, 0, 0, 0, 0,
  'Nadkrokevní a podkrokevní izolace z dřevních vláken; c = 2100 J/(kg·K)'),
 (61, 'Extrudovaný polystyren XPS', 0, '0,034', '150', 0.9, 0.9, '80', '0', 32, 0, 1, 1, 0, 0, 0, 0, 0,
  'c = 1450 J/(kg·K)'),
 (68, 'Tepelná izolace PIR', 0, '0,022', '60', 0.9, 0.9, '100', '0', 32, 0, 1, 1, 0, 0, 0, 0, 0,
  'Polyisokyanurátová pěna s hliníkovými polepy; c = 1400 J/(kg·K)'),
 (75, 'OSB deska', 0, '0,13', '50', 0.9, 0.9, '15', '0', 650, 12, 0, 1, 0, 0, 0, 0, 0,
  'Deska z orientovaných plochých třísek; c = 1700 J/(kg·K)');

INSERT INTO Cenik (Fk_Material, Nazev, Tloustka, Sirka, Delka, "Cena (Kc/m2)", ValidRec, UserDef1, UserDef2) VALUES
 (3, 'Minerální vata skelná, role', '50', '1200', '10000', 62, 1, 0, 0),
 (3, 'Minerální vata skelná, role', '100', '1200', '5000', 118, 1, 0, 0),
 (3, 'Minerální vata skelná, role', '120', '1200', '4500', 139, 1, 0, 0),
 (3, 'Minerální vata skelná, role', '140', '1200', '4000', 161, 1, 0, 0),
 (3, 'Minerální vata skelná, role', '160', '1200', '3500', 184, 1, 0, 0),
 (3, 'Minerální vata skelná, role', '200', '1200', '3000', 228, 1, 0, 0),
 (4, 'Minerální vata kamenná, deska', '50', '600', '1000', 96, 1, 0, 0),
 (4, 'Minerální vata kamenná, deska', '100', '600', '1000', 189, 1, 0, 0),
 (4, 'Minerální vata kamenná, deska', '140', '600', '1000', 262, 1, 0, 0),
 (4, 'Minerální vata kamenná, deska', '160', '600', '1000', 298, 1, 0, 0),
 (58, 'Dřevovláknitá izolační deska', '40', '600', '1250', 248, 1, 0, 0),
 (58, 'Dřevovláknitá izolační deska', '60', '600', '1250', 369, 1, 0, 0),
 (58, 'Dřevovláknitá izolační deska', '100', '600', '1250', 612, 1, 0, 0),
 (41, 'EPS 100, deska', '50', '500', '1000', 56, 1, 0, 0),
 (41, 'EPS 100, deska', '100', '500', '1000', 111, 1, 0, 0),
 (41, 'EPS 100, deska', '160', '500', '1000', 178, 1, 0, 0),
 (68, 'PIR deska s Al polepem', '80', '1200', '2400', 418, 1, 0, 0),
 (68, 'PIR deska s Al polepem', '120', '1200', '2400', 615, 1, 0, 0),
 (11, 'Parozábrana PE', '0', '2000', '50000', 14, 1, 0, 0),
 (19, 'Parobrzda Sd 2 m', '0', '1500', '50000', 29, 1, 0, 0),
 (20, 'Reflexní parozábrana', '0', '1500', '50000', 46, 1, 0, 0),
 (18, 'Pojistná hydroizolace', '0', '1500', '50000', 31, 1, 0, 0),
 (8, 'Krokev 80 × 160 mm, smrk', '160', '80', '6000', 128, 1, 0, 0),
 (8, 'Krokev 80 × 200 mm, smrk', '200', '80', '6000', 160, 1, 0, 0),
 (9, 'Lať 40 × 60 mm, smrk', '40', '60', '4000', 72, 1, 0, 0),
 (9, 'Kontralať 60 × 60 mm, smrk', '60', '60', '4000', 36, 1, 0, 0),
 (40, 'Sádrokartonová deska protipožární', '15', '1250', '2000', 125, 1, 0, 0),
 (75, 'OSB/3 deska', '15', '1250', '2500', 165, 1, 0, 0);

INSERT INTO MSysLinks (Name, ForeignName, Connect) VALUES
 ('Projekt', 'Projekt', ';DATABASE=Projekty.mdb'),
 ('Projekt_Vrstvy', 'Projekt_Vrstvy', ';DATABASE=Projekty.mdb'),
 ('Projekt_Ekonomika', 'Projekt_Ekonomika', ';DATABASE=Projekty.mdb'),
 ('Klima_Vypocet', 'Klima_Vypocet', ';DATABASE=Projekty.mdb'),
 ('Klima_VypoctoveHodnoty', 'Klima_VypoctoveHodnoty', ';DATABASE=Projekty.mdb'),
 ('Klima13788', 'Klima13788', ';DATABASE=Projekty.mdb'),
 ('Klima730540', 'Klima730540', ';DATABASE=Projekty.mdb');
