-- CameoVELROVEXDesigner.sdf: the style names per garment type of the Women's Daywear Library (013).
-- One column per garment type as GetGarmentTypeName names it for 013 (CameoModule 4: Blouses; type 7
-- Sheaths); LoadMainStylesListBox lists a column, GetMainStyleTag reads <column>Tags for the picked name.
-- The names are those the pattern dispatchers draft (DrawSlopers, DrawBlouse, DrawDressBodice, DrawJacket,
-- DrawJumpsuit, DrawPants, DrawSheath, DrawSkirt, DrawAccessories).
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoVELROVEXDesigner.sdf.

CREATE TABLE [Styles] (
  [ID] int PRIMARY KEY,
  [FitGarments] nvarchar(100) COLLATE NOCASE,
  [FitGarmentsTags] int,
  [Blouses] nvarchar(100) COLLATE NOCASE,
  [BlousesTags] int,
  [Dresses] nvarchar(100) COLLATE NOCASE,
  [DressesTags] int,
  [Jackets] nvarchar(100) COLLATE NOCASE,
  [JacketsTags] int,
  [Jumpsuits] nvarchar(100) COLLATE NOCASE,
  [JumpsuitsTags] int,
  [Pants] nvarchar(100) COLLATE NOCASE,
  [PantsTags] int,
  [Sheaths] nvarchar(100) COLLATE NOCASE,
  [SheathsTags] int,
  [Skirts] nvarchar(100) COLLATE NOCASE,
  [SkirtsTags] int,
  [Accessories] nvarchar(100) COLLATE NOCASE,
  [AccessoriesTags] int
);
INSERT INTO [Styles] VALUES (1, 'Fitting Dress', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Straight', 1, 'Bath Wrap', 1);
INSERT INTO [Styles] VALUES (2, 'Strapless Fitting Dress', 2, 'Princess', 2, 'Princess', 2, 'Bolero', 2, 'Overalls', 2, 'Pull On', 2, 'Tent', 2, 'A-Line', 2, 'Neck Roll', 2);
INSERT INTO [Styles] VALUES (3, 'Fitting Skirt', 3, 'Armscye Princess', 3, 'Armscye Princess', 3, 'Shrug', 3, 'Coveralls', 3, 'Trouser Pleats', 3, 'Halter', 3, 'Gathered', 3, 'Neck Pillow', 3);
INSERT INTO [Styles] VALUES (4, 'Fitting Pants', 4, 'Casual Shirt', 4, 'Raglan', 4, 'Cape', 4, 'Bib Top', 4, 'Contoured', 4, 'Strapped', 4, 'Flared', 4, 'Eye Mask', 4);
INSERT INTO [Styles] VALUES (5, NULL, NULL, 'Dress Shirt', 5, 'Kimono', 5, 'Capelet', 5, NULL, NULL, 'Pegged', 5, 'Sundress', 5, 'Gored', 5, 'Bath Mitt', 5);
INSERT INTO [Styles] VALUES (6, NULL, NULL, 'Raglan', 6, 'Dolman', 6, 'Poncho', 6, NULL, NULL, 'Hip Huggers', 6, 'Strapless', 6, 'Chevron', 6, 'Turban', 6);
INSERT INTO [Styles] VALUES (7, NULL, NULL, 'Kimono', 7, 'Halter', 7, 'Classic Vest', 7, NULL, NULL, 'No Sideseam', 7, 'Dolman', 7, 'Sarong', 7, 'Thumbed Mitts', 7);
INSERT INTO [Styles] VALUES (8, NULL, NULL, 'Dolman', 8, 'Sundress', 8, NULL, NULL, NULL, NULL, 'Culottes', 8, 'Kimono', 8, 'Paper Bag', 8, 'Sun Hat', 8);
INSERT INTO [Styles] VALUES (9, NULL, NULL, 'Peasant', 9, 'Jumper', 9, NULL, NULL, NULL, NULL, 'Box Pleat Culottes', 9, 'Kimono Robe', 9, 'Slinky', 9, 'Rain Hat', 9);
INSERT INTO [Styles] VALUES (10, NULL, NULL, 'Halter', 10, 'Tie Top', 10, NULL, NULL, NULL, NULL, 'Tiered', 10, 'Peasant', 10, 'Scarf Hem', 10, 'Winter Hat', 10);
INSERT INTO [Styles] VALUES (11, NULL, NULL, 'Tie Top', 11, NULL, NULL, NULL, NULL, NULL, NULL, 'Side Placket', 11, 'Caftan', 11, 'Hip Hugger', 11, 'Armband Case', 11);
INSERT INTO [Styles] VALUES (12, NULL, NULL, 'Caftan', 12, NULL, NULL, NULL, NULL, NULL, NULL, 'Box Pleats', 12, 'Tie Top', 12, 'Flounced', 12, 'Garment Bag', 12);
INSERT INTO [Styles] VALUES (13, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Jumper', 13, 'Side Panel', 13, 'Bottle Carrier', 13);
INSERT INTO [Styles] VALUES (14, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Raglan', 14, 'Inset Pleats', 14, 'Locker Caddy', 14);
INSERT INTO [Styles] VALUES (15, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Off Shoulder', 15, 'Pull On', 15, 'Laundry Bag', 15);
INSERT INTO [Styles] VALUES (16, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'One Shoulder', 16, NULL, NULL, 'Hand Warmer', 16);
INSERT INTO [Styles] VALUES (17, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Criss Cross', 17, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (18, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Asian', 18, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (19, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Wrap Dress', 19, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (20, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Pleated', 20, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (21, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Inset Yoke', 21, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (22, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Belted', 22, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (23, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Slant Seam', 23, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (24, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Yoked', 24, NULL, NULL, NULL, NULL);
