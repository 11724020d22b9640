-- Rows of a new project (db/projet.db and templates/vide.bft), run after projet.sql: the root node, and one row each of
-- InfosGenerales (PreparePar NULL: the licence name is used), AutresProprietes and AttributsProjet.
INSERT INTO PiecesEtNiveaux (NoPiece, Nom, NoParent, Type, OrdreHierarch, Ancetres, Couleur, CoutNoeud, CoutEnfants,
  CoutNoeudMat, CoutNoeudMD, CoutNoeudDiv, CoutEnfantsMat, CoutEnfantsMD, CoutEnfantsDiv, SurfaceCalculeeEnfants,
  ContientAppart, ModeGraphique, HauteurGraphique, MursIntGraphique, MursIsol, MursInsono)
  VALUES (0, 'Projet global', -1, 'Projet', 0, '', 'Jaune', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, -1, 8, 0, 0, 0);
INSERT INTO ResultatsEtAjustements VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0, 0);
INSERT INTO InfosGenerales VALUES ('', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', NULL);
INSERT INTO AutresProprietes VALUES (0, 0, 0, 0, 14.975, 5, 9.975, 0, '', '', -1, 0, 50, 0, '');
INSERT INTO AttributsProjet VALUES (0, '');
