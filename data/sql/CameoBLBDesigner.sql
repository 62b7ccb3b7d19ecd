-- CameoBLBDesigner.sdf: the style names per garment type of the Women's Bodywear Library (004).
-- One column per garment type as GetGarmentTypeName names it (LoadMainStylesListBox lists a column,
-- GetMainStyleTag reads <column>Tags for the picked name); the names are those the drafting code knows.
-- Written by 004_SolsaNix/tools/genblbdesigner.py; data/Data.proj builds it into bin/Databases/CameoBLBDesigner.sdf.

CREATE TABLE [Styles] (
  [ID] int PRIMARY KEY,
  [FitGarments] nvarchar(100) COLLATE NOCASE,
  [FitGarmentsTags] int,
  [Foundation] nvarchar(100) COLLATE NOCASE,
  [FoundationTags] int,
  [Activewear] nvarchar(100) COLLATE NOCASE,
  [ActivewearTags] int,
  [Pants] nvarchar(100) COLLATE NOCASE,
  [PantsTags] int,
  [Skirts] nvarchar(100) COLLATE NOCASE,
  [SkirtsTags] int,
  [Accessories] nvarchar(100) COLLATE NOCASE,
  [AccessoriesTags] int,
  [Swimwear] nvarchar(100) COLLATE NOCASE,
  [SwimwearTags] int
);
INSERT INTO [Styles] VALUES (1, 'Fitting Bra', 1, 'No Bra', 1, 'Bodysuit', 1, 'Classic', 1, 'Classic', 1, 'Bath Wrap', 1, 'Maillot', 1);
INSERT INTO [Styles] VALUES (2, 'Fitting Leotard', 2, 'Underwire Bra', 2, 'Leotard', 2, 'Princess', 2, 'Flared', 8, 'Neck Roll', 2, 'Bikini', 2);
INSERT INTO [Styles] VALUES (3, 'Fitting Top', 3, 'Unwired Bra', 3, 'Classic', 3, 'Chevron', 6, 'Circle', 9, 'Neck Pillow', 3, 'Tankini', 3);
INSERT INTO [Styles] VALUES (4, 'Fitting Pants', 4, 'Full Coverage Bra', 4, 'Tee Shirt', 4, 'Leggings', 8, 'Handkerchief', 5, 'Eye Mask', 4, NULL, NULL);
INSERT INTO [Styles] VALUES (5, NULL, NULL, 'Longline Bra', 5, 'Scarf Wrap', 5, 'Side Panel', 5, 'Scarf Hem', 6, 'Bath Mitt', 5, NULL, NULL);
INSERT INTO [Styles] VALUES (6, NULL, NULL, 'Seamless Bra', 6, 'Sweatshirt', 6, 'No Sideseam', 9, 'Sarong', 10, 'Turban', 6, NULL, NULL);
INSERT INTO [Styles] VALUES (7, NULL, NULL, 'Decollete', 7, 'Tank', 7, 'Sweat Pants', 10, 'Slash Waist', 7, 'Thumbed Mitts', 7, NULL, NULL);
INSERT INTO [Styles] VALUES (8, NULL, NULL, 'Pasties', 8, 'Bike Shirt', 8, 'Stretch Yoke', 11, 'Side Panel', 11, 'Sun Hat', 8, NULL, NULL);
INSERT INTO [Styles] VALUES (9, NULL, NULL, 'Body Shaper', 9, 'Yoga Top', 9, 'Bike Pants', 7, 'Stretch Yoke', 12, 'Rain Hat', 9, NULL, NULL);
INSERT INTO [Styles] VALUES (10, NULL, NULL, 'Teddy', 10, 'Sport Bra', 10, 'Booty Shorts', 4, 'One Seam', 13, 'Winter Hat', 10, NULL, NULL);
INSERT INTO [Styles] VALUES (11, NULL, NULL, '16th Early Corset 1', 11, 'Sports Top', 11, 'Running Shorts', 12, 'Cabana', 14, 'Armband Case', 11, NULL, NULL);
INSERT INTO [Styles] VALUES (12, NULL, NULL, '16th Early Corset 2', 12, 'Panel Shirt', 12, 'Boxers', 13, NULL, NULL, 'Garment Bag', 12, NULL, NULL);
INSERT INTO [Styles] VALUES (13, NULL, NULL, '16th Late Corset', 13, 'Warm Up', 13, 'Dojo Pants', 14, NULL, NULL, 'Bottle Carrier', 13, NULL, NULL);
INSERT INTO [Styles] VALUES (14, NULL, NULL, '17th Corset 1', 14, 'Dolman', 14, 'Boyfriend', 15, NULL, NULL, 'Locker Caddy', 14, NULL, NULL);
INSERT INTO [Styles] VALUES (15, NULL, NULL, '17th Corset 2', 15, 'Hoodie', 15, 'No Ss Boyfriend', 16, NULL, NULL, 'Yoga Mat Bag', 15, NULL, NULL);
INSERT INTO [Styles] VALUES (16, NULL, NULL, '18th Corset', 16, NULL, NULL, 'Briefs', 3, NULL, NULL, 'Laundry Bag', 16, NULL, NULL);
INSERT INTO [Styles] VALUES (17, NULL, NULL, 'Waist Cincher', 17, NULL, NULL, 'Hip Huggers', 17, NULL, NULL, 'Hand Warmer', 17, NULL, NULL);
INSERT INTO [Styles] VALUES (18, NULL, NULL, 'Bra Top Corset', 18, NULL, NULL, 'Bikinis', 18, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (19, NULL, NULL, 'Bustier', 19, NULL, NULL, 'Thong', 19, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (20, NULL, NULL, 'Corset Stay 1', 20, NULL, NULL, 'String Bikini', 20, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (21, NULL, NULL, 'Corset Stay 2', 21, NULL, NULL, 'Waist Brief', 21, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (22, NULL, NULL, NULL, NULL, NULL, NULL, 'Bloomers', 22, NULL, NULL, NULL, NULL, NULL, NULL);
INSERT INTO [Styles] VALUES (23, NULL, NULL, NULL, NULL, NULL, NULL, 'Tap Pants', 23, NULL, NULL, NULL, NULL, NULL, NULL);
