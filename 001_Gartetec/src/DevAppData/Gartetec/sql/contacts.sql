-- Schema of db/contacts.bdc (the address book, shared by Gartetec and GartetecTask). Categories.Type is 'Travail' or
-- 'Personnel'.
CREATE TABLE Categories (NoCategorie INTEGER PRIMARY KEY, NomCategorie TEXT, Type TEXT);
CREATE TABLE SousCategories (NoSousCategorie INTEGER PRIMARY KEY, NoCategorie INTEGER, NomSousCategorie TEXT);
CREATE TABLE Contacts (NoContact INTEGER PRIMARY KEY, NoCategorie INTEGER, NoSousCategorie INTEGER, NomFiche TEXT,
  NomCompagnie TEXT, PrenomPersonne TEXT, NomPersonne TEXT, Poste TEXT, NoRue TEXT, Ville TEXT, Province TEXT, Pays TEXT,
  CodePostal TEXT, TelTravail TEXT, PosteTravail TEXT, TelTravail2 TEXT, PosteTravail2 TEXT, TelMaison TEXT, Cell TEXT,
  Fax TEXT, Courriel TEXT, Notes TEXT, www TEXT);
