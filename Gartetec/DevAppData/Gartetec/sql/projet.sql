-- Project schema of Gartetec: db/projet.db (working copy), templates/vide.bft (new-project template),
-- db/fcalcul.bdf (calculation sheets) and every saved .bfx. The build runs it with sqlite3, then the file's rows.
-- It already holds every column that Compatibility.vb adds, so its checks find nothing to do.
CREATE TABLE PiecesEtNiveaux (NoPiece INTEGER PRIMARY KEY, Nom TEXT, NoParent INTEGER, Type TEXT, OrdreHierarch INTEGER,
  Ancetres TEXT, Couleur TEXT, CoutNoeud REAL, CoutEnfants REAL, CoutNoeudMat REAL, CoutNoeudMD REAL, CoutNoeudDiv REAL,
  CoutEnfantsMat REAL, CoutEnfantsMD REAL, CoutEnfantsDiv REAL, SurfaceCalculeeEnfants REAL, ContientAppart INTEGER,
  ModeGraphique INTEGER, HauteurGraphique REAL, MursIntGraphique REAL, MursIsol REAL, MursInsono REAL, Forme TEXT,
  PanelSurfPrin INTEGER, PanelSurfExt INTEGER, ScreenShotForme BLOB, ScreenShotFormeBW BLOB, deleted INTEGER);
CREATE TABLE ResultatsEtAjustements (NoPiece INTEGER, SurfacePlancher REAL, SurfacePlafond REAL, SurfaceMurs REAL,
  Perimetre REAL, Volume REAL, AjustementPlancher REAL, AjustementPlafond REAL, AjustementMurs REAL, AjustementPerimetre REAL);
CREATE TABLE Dimensions (NoPiece INTEGER, NoAnnexe INTEGER, Longueur REAL, Largeur REAL, Hauteur REAL, MursInt REAL, Decalage REAL);
CREATE TABLE Murs (NoPiece INTEGER, IndexMur INTEGER, Nom TEXT, DebutX REAL, DebutY REAL, FinX REAL, FinY REAL,
  Supprime INTEGER, MurExterieur INTEGER, MurInsono INTEGER, MurIntNC INTEGER);
CREATE TABLE MursVisibles (NoPiece INTEGER, NomMurVisible TEXT);
CREATE TABLE Variables (NoPiece INTEGER, Description TEXT, Valeur TEXT);
CREATE TABLE Activites (NoActivite INTEGER PRIMARY KEY, NoPiece INTEGER, Ordre INTEGER, NoItem TEXT, NomItem TEXT,
  TypeActivite TEXT, Description TEXT, CategItem TEXT, SousCategItem TEXT, Plafond INTEGER, Plancher INTEGER, Murs INTEGER,
  Perimetre INTEGER, AutreLieu TEXT, PourcentPlancher REAL, PourcentPlafond REAL, PourcentMurs REAL, PourcentPerimetre REAL,
  TotalMateriel REAL, TotalMainDOeuvre REAL, TotalDivers REAL, TotalTotal REAL, QteMat REAL, UnitesMat TEXT, CoutUniMat REAL,
  QteMD REAL, UnitesMD TEXT, CoutUniMD REAL, GenererDesc INTEGER, ST INTEGER, Separateur INTEGER, TempsNbHeuresParUni REAL,
  TempsUnites TEXT, TempsQuantite REAL, TempsNbHeures REAL, TempsQuantiteAuto INTEGER, TempsCoutHoraire REAL,
  IndexMursSelectionnes TEXT, SurfaceSelectionneeBool INTEGER, Formule TEXT, FormuleResultat REAL, FormuleUnites TEXT,
  FournitQte REAL, FournitUnites TEXT, InsertCommeUnites INTEGER, UnitesAlloc TEXT, Transferer INTEGER);
CREATE TABLE CoutsActivite (QuantiteAuto INTEGER, NoLigne INTEGER, TotalCout REAL, TypeCout TEXT, CoutUnitaire REAL,
  NoActivite INTEGER, Quantite REAL, Unites TEXT, PRIMARY KEY(NoLigne,NoActivite));
CREATE TABLE Images (IDProprietaire TEXT, Description TEXT, ImageSmall BLOB, ImageBig BLOB);
CREATE TABLE Notes (IDProprietaire TEXT, Description TEXT, NoteSmall BLOB, NoteBig BLOB, TextNote TEXT);
CREATE TABLE BarreItems (NoItem TEXT, NomItem TEXT, NoCategItem INTEGER, CategItem TEXT, TypeActivite TEXT,
  SousCategItem TEXT, FournitQte REAL, FournitUnites TEXT);
CREATE TABLE BarrePortes (Numero INTEGER PRIMARY KEY, DescriptionBarre TEXT, Largeur REAL, Hauteur REAL,
  MateriauCadrage TEXT, TypePorteOuFen INTEGER);
CREATE TABLE BarrePortesActivites (Numero INTEGER, PorteEnTantQueTelle INTEGER, TypeActivite TEXT, NomItem TEXT, QteMat REAL,
  UnitesMat TEXT, CoutUniMat REAL, QteMD REAL, UnitesMD TEXT, CoutUniMD REAL, FournitQte REAL, FournitUnites TEXT);
CREATE TABLE InfosGenerales (NoProjet TEXT, NoProjetExt TEXT, Description TEXT, TypeProjet TEXT, TypeBatiment TEXT,
  Adresse TEXT, Contact TEXT, TelBureau TEXT, TelMaison TEXT, TelCell TEXT, ExpertName TEXT, ExpertTel TEXT,
  AssureurName TEXT, AssureurTel TEXT, NoRueProjet TEXT, VilleProjet TEXT, ProvinceProjet TEXT, PaysProjet TEXT,
  CodePostalProjet TEXT, PreparePar TEXT);
CREATE TABLE Contacts (NomFiche TEXT, NomCompagnie TEXT, PrenomPersonne TEXT, NomPersonne TEXT, Poste TEXT, NoRue TEXT,
  Ville TEXT, Province TEXT, Pays TEXT, CodePostal TEXT, TelTravail TEXT, PosteTravail TEXT, TelTravail2 TEXT,
  PosteTravail2 TEXT, TelMaison TEXT, Cell TEXT, Fax TEXT, Courriel TEXT, Notes TEXT, www TEXT, Type TEXT, Classification TEXT);
CREATE TABLE AutresProprietes (PourcentProfit REAL, PourcentAdmin REAL, PourcentFrais REAL, PourcentDepr REAL,
  PourcentTaxes REAL, PourcentTPS REAL, PourcentTVQ REAL, AncienneMethode INTEGER DEFAULT 1, NumeroTPS TEXT, NumeroTVQ TEXT,
  TaxesMD INTEGER, includeFeesInUnitCost INTEGER, PourcentVersementSignature REAL, PourcentVersementMiTravaux REAL, Notes TEXT);
CREATE TABLE AttributsProjet (CompteurTemps NUMERIC, RepertoirePhotos TEXT);
CREATE TABLE Factures (Description TEXT, Compagnie TEXT, NoFacture TEXT, Total REAL, VraiNomCateg TEXT, Date TEXT);
CREATE TABLE EstimeVSReel (NomCateg TEXT, CoutReel REAL, Pourcentage TEXT);
CREATE TABLE ConciliationEstimes (NomCateg TEXT, CoutReel REAL, Pourcentage TEXT);
CREATE TABLE Depreciation (NomCateg TEXT, CoutReel REAL, Pourcentage TEXT);
