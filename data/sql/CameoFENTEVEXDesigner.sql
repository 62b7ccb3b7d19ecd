-- CameoFENTEVEXDesigner.sdf: the style names per garment type of the Knits Library (007).
-- One column per garment type as 007's GetGarmentTypeName names it (for knits blouses are "Tops");
-- <column>Tags holds the tag GetMainStyleTag reads for the picked name. The names are those 007's
-- dispatchers (modPatterns) and style rules (modEnableByStyle) know.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoFENTEVEXDesigner.sdf.

CREATE TABLE [Styles] (
  [ID] int PRIMARY KEY,
  [FitGarments] nvarchar(100) COLLATE NOCASE,
  [FitGarmentsTags] int,
  [Tops] nvarchar(100) COLLATE NOCASE,
  [TopsTags] int,
  [Dresses] nvarchar(100) COLLATE NOCASE,
  [DressesTags] int,
  [Sheaths] nvarchar(100) COLLATE NOCASE,
  [SheathsTags] int,
  [Skirts] nvarchar(100) COLLATE NOCASE,
  [SkirtsTags] int,
  [Accessories] nvarchar(100) COLLATE NOCASE,
  [AccessoriesTags] int
);
INSERT INTO [Styles] VALUES (1, 'Fitting Top', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Tiered Scallops Purse', 1);
INSERT INTO [Styles] VALUES (2, 'Fitting Skirt', 2, 'Oversized', 2, 'One Shoulder', 2, 'Ballerina', 2, 'Stretch Yoke', 2, 'Scalloped Clutch', 2);
INSERT INTO [Styles] VALUES (3, NULL, NULL, 'Oversized Shirt', 3, 'Cowl', 3, 'Puzzle', 3, 'Puzzle', 3, 'Clam Shell Purse', 3);
INSERT INTO [Styles] VALUES (4, NULL, NULL, 'Sweatshirt', 4, 'Criss Cross', 4, 'Shoulder Cut Out', 4, 'Side Panel', 4, 'Gathered Clutch', 4);
INSERT INTO [Styles] VALUES (5, NULL, NULL, 'Hoodie', 5, 'Shoulder Cut Out', 5, 'Bandeau', 5, 'Slash Waist', 5, 'Barrel Purse', 5);
INSERT INTO [Styles] VALUES (6, NULL, NULL, 'Caftan', 6, 'Bandeau', 6, 'Infinity', 6, 'Shirred', 6, 'Muff Reticule', 6);
INSERT INTO [Styles] VALUES (7, NULL, NULL, 'Handkerchief', 7, 'Strapless', 7, 'Off Shoulder', 7, 'Cabana', 7, NULL, NULL);
INSERT INTO [Styles] VALUES (8, NULL, NULL, 'Pleated Tunic', 8, 'Off Shoulder', 8, 'Criss Cross', 8, 'Contoured', 8, NULL, NULL);
INSERT INTO [Styles] VALUES (9, NULL, NULL, 'Yoga Top', 9, 'Asian', 9, 'One Shoulder', 9, 'Scarf Hem', 9, NULL, NULL);
INSERT INTO [Styles] VALUES (10, NULL, NULL, 'Twist', 10, 'Ballerina', 10, 'Strapped', 10, 'Yoked', 10, NULL, NULL);
INSERT INTO [Styles] VALUES (11, NULL, NULL, 'Inset Top', 11, 'Cross Panel', 11, 'Wrap Dress', 11, 'Chevron Yoke', 11, NULL, NULL);
INSERT INTO [Styles] VALUES (12, NULL, NULL, 'Ribbing Inset', 12, 'Raglan', 12, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (13, NULL, NULL, NULL, NULL, 'Strapped', 13, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (14, NULL, NULL, NULL, NULL, 'Sundress', 14, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (15, NULL, NULL, NULL, NULL, 'Wrap Dress', 15, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (16, NULL, NULL, NULL, NULL, 'Peplum', 16, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (17, NULL, NULL, NULL, NULL, 'Tank', 17, NULL, NULL, NULL, NULL, NULL, NULL);
