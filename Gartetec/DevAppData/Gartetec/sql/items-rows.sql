-- Rows of db/items.bdi (the price list), run after items.sql: one category as the editor adds one (its add and delete
-- category buttons are hidden), which the user renames and fills.
INSERT INTO Categories (NoCategorie, NomCategorie, Ordre) VALUES (1, 'Nouvelle catégorie', 0);
