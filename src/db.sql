-- The database schema: OleDbConnection's stand-in for Microsoft Jet (stubs/Jet) makes db.mdb from
-- this file where it is missing. Mat holds grams per 100 g, Motion kcal per hour.
CREATE TABLE Mat (Namn TEXT, Kolhydrater DOUBLE, Protein DOUBLE, Fett DOUBLE);
CREATE TABLE Motion (Namn TEXT, Kcal DOUBLE);
CREATE TABLE Viktdata (Datum DATETIME, Vikt DOUBLE);
CREATE TABLE Intag (Datum DATETIME, Kcal DOUBLE, K DOUBLE, P DOUBLE, F DOUBLE);
CREATE TABLE Traning (Datum DATETIME, Kcal DOUBLE);
CREATE TABLE Dagbok (Datum DATETIME, Tid DATETIME, Aktivitet TEXT, Varde DOUBLE, Inlagg TEXT);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Banan', 20, 1.2, 0.3);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Havregryn', 58, 13, 7);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Kycklingfilé', 0, 23, 1.5);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Mjölk 3%', 4.8, 3.4, 3);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Potatis, kokt', 16, 2, 0.1);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Ris, kokt', 28, 2.7, 0.3);
INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES ('Ägg', 0.3, 12.5, 10);
INSERT INTO Motion (Namn, Kcal) VALUES ('Aerobics', 450);
INSERT INTO Motion (Namn, Kcal) VALUES ('Cykling', 500);
INSERT INTO Motion (Namn, Kcal) VALUES ('Löpning', 700);
INSERT INTO Motion (Namn, Kcal) VALUES ('Promenad', 280);
INSERT INTO Motion (Namn, Kcal) VALUES ('Simning', 550);
INSERT INTO Motion (Namn, Kcal) VALUES ('Styrketräning', 400);
