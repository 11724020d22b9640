-- Schema of db/items.bdi (the price list). NoComplet is 'c.s.i' (category.sub-category.item), also the NoItem of
-- CoutsItems and TempsItems and the IDProprietaire of Images. It holds the columns Compatibility.vb adds.
CREATE TABLE Categories (NoCategorie INTEGER, NomCategorie TEXT, Ordre INTEGER);
CREATE TABLE SousCategories (NoCategorie INTEGER, NoSousCategorie INTEGER, NomSousCategorie TEXT, Ordre INTEGER);
CREATE TABLE Items (NoCategorie INTEGER, NoSousCategorie INTEGER, NoItem INTEGER, NoComplet TEXT, NomItem TEXT, Notes TEXT,
  Code TEXT, DateModif TEXT, Commun INTEGER, Ordre INTEGER, Image BLOB, FournitQte REAL, FournitUnites TEXT,
  FournitParUnite TEXT, PrixRona REAL, CodeRona TEXT);
CREATE TABLE CoutsItems (NoItem TEXT, NoLigne INTEGER, TypeActivite TEXT, TypeCout TEXT, Unites TEXT, CoutUnitaire REAL);
CREATE TABLE TempsItems (NoItem TEXT, TempsHeure REAL, Unites TEXT);
CREATE TABLE Images (IDProprietaire TEXT, Description TEXT, ImageSmall BLOB, ImageBig BLOB);
CREATE TABLE Depreciation (NoSousCategorie TEXT, Age INTEGER, Pourcentage TEXT);
