-- Schema of db/contacts.bdc (the address book, shared by Gartetec and GartetecTask). Categories.Type is 'Travail' or
-- 'Personnel'. Category and sub-category numbers are never handed out again (AUTOINCREMENT): the rows below a deleted
-- one stay, and would come back under a new one of the same number.
CREATE TABLE Categories (NoCategorie INTEGER PRIMARY KEY AUTOINCREMENT, NomCategorie TEXT, Type TEXT);
CREATE TABLE SousCategories (NoSousCategorie INTEGER PRIMARY KEY AUTOINCREMENT, NoCategorie INTEGER, NomSousCategorie TEXT);
CREATE TABLE Contacts (NoContact INTEGER PRIMARY KEY, NoCategorie INTEGER, NoSousCategorie INTEGER, NomFiche TEXT,
  NomCompagnie TEXT, PrenomPersonne TEXT, NomPersonne TEXT, Poste TEXT, NoRue TEXT, Ville TEXT, Province TEXT, Pays TEXT,
  CodePostal TEXT, TelTravail TEXT, PosteTravail TEXT, TelTravail2 TEXT, PosteTravail2 TEXT, TelMaison TEXT, Cell TEXT,
  Fax TEXT, Courriel TEXT, Notes TEXT, www TEXT);
