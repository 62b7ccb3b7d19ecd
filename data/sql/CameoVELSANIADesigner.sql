-- CameoVELSANIADesigner.sdf: the style names per garment type of the Children's Library (005).
-- One column per garment type as GetGarmentTypeName names it (LoadMainStylesListBox lists a column,
-- GetMainStyleTag reads <column>Tags for the picked name); the names are those the drafting code knows.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoVELSANIADesigner.sdf.

CREATE TABLE [Styles] (
  [ID] int PRIMARY KEY,
  [FitGarments] nvarchar(100) COLLATE NOCASE,
  [FitGarmentsTags] int,
  [Tops] nvarchar(100) COLLATE NOCASE,
  [TopsTags] int,
  [Dresses] nvarchar(100) COLLATE NOCASE,
  [DressesTags] int,
  [Jackets] nvarchar(100) COLLATE NOCASE,
  [JacketsTags] int,
  [Jumpsuits] nvarchar(100) COLLATE NOCASE,
  [JumpsuitsTags] int,
  [Pants] nvarchar(100) COLLATE NOCASE,
  [PantsTags] int,
  [Skirts] nvarchar(100) COLLATE NOCASE,
  [SkirtsTags] int,
  [Accessories] nvarchar(100) COLLATE NOCASE,
  [AccessoriesTags] int,
  [Swimwear] nvarchar(100) COLLATE NOCASE,
  [SwimwearTags] int,
  [Infants] nvarchar(100) COLLATE NOCASE,
  [InfantsTags] int,
  [Toddlers] nvarchar(100) COLLATE NOCASE,
  [ToddlersTags] int
);
INSERT INTO [Styles] VALUES (1, 'Fitting Top', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Straight', 1, 'Sun Hat', 1, 'Tank Maillot', 1, 'Shirt', 1, 'Shirt', 1);
INSERT INTO [Styles] VALUES (2, 'Fitting Leotard', 2, 'Princess', 2, 'Princess', 2, 'Jeans Jacket', 2, 'Overalls', 2, 'Pull On', 2, 'A-Line', 2, 'Thumbed Mitts', 2, 'Halter Maillot', 2, 'Raglan', 2, 'Tee Shirt', 2);
INSERT INTO [Styles] VALUES (3, 'Fitting Pants', 3, 'Armscye Princess', 3, 'Armscye Princess', 3, 'Bolero', 3, 'Coveralls', 3, 'Trouser Pleats', 3, 'Gathered', 3, 'Bow Tie', 3, 'Empire Maillot', 3, 'Kimono', 3, 'Casual Shirt', 3);
INSERT INTO [Styles] VALUES (4, 'Fitting Skirt', 4, 'Casual Shirt', 4, 'Raglan', 4, 'Shrug', 4, 'Bib Top', 4, 'Sailor', 4, 'Flared', 4, 'Tied Bow Tie', 4, 'Princess Maillot', 4, 'One Piece Dress', 4, 'Raglan', 4);
INSERT INTO [Styles] VALUES (5, NULL, NULL, 'Dress Shirt', 5, 'Kimono', 5, 'Hooded Jacket', 5, 'Leotard', 5, 'Dojo Pants', 5, 'Gored', 5, 'Cummerbund', 5, 'Tankini', 5, 'Two Piece Dress', 5, 'Kimono', 5);
INSERT INTO [Styles] VALUES (6, NULL, NULL, 'Sweatshirt', 6, 'Dolman', 6, 'Cape', 6, 'Bodysuit', 6, 'Sweat Pants', 6, 'Chevron', 6, 'Garment Bag', 6, 'Halter Tankini', 6, 'Sundress', 6, 'Vest', 6);
INSERT INTO [Styles] VALUES (7, NULL, NULL, 'Raglan', 7, 'Halter', 7, 'Capelet', 7, NULL, NULL, 'Work Out', 7, 'Sarong', 7, 'Bottle Carrier', 7, NULL, NULL, 'Pants', 7, 'One Piece Dress', 7);
INSERT INTO [Styles] VALUES (8, NULL, NULL, 'Kimono', 8, 'Sundress', 8, 'Poncho', 8, NULL, NULL, 'Panel Pants', 8, 'Flounced', 8, 'Diaper Bag', 8, NULL, NULL, 'Bloomers', 8, 'Two Piece Dress', 8);
INSERT INTO [Styles] VALUES (9, NULL, NULL, 'Dolman', 9, 'Ballerina', 9, 'Classic Vest', 9, NULL, NULL, 'Running Shorts', 9, 'Pull On', 9, 'Tote Bag', 9, NULL, NULL, 'Playsuit', 9, 'Princess', 9);
INSERT INTO [Styles] VALUES (10, NULL, NULL, 'Peasant', 10, 'Jumper', 10, NULL, NULL, NULL, NULL, 'Tap Shorts', 10, NULL, NULL, 'Drawstring Bag', 10, NULL, NULL, 'Overalls', 10, 'Sundress', 10);
INSERT INTO [Styles] VALUES (11, NULL, NULL, 'Tie Top', 11, 'Tie Top', 11, NULL, NULL, NULL, NULL, 'Culottes', 11, NULL, NULL, 'Lunch Bag', 11, NULL, NULL, 'Sleeper', 11, 'Skirt', 11);
INSERT INTO [Styles] VALUES (12, NULL, NULL, 'Halter', 12, NULL, NULL, NULL, NULL, NULL, NULL, 'Briefs', 12, NULL, NULL, NULL, NULL, NULL, NULL, 'Bunting', 12, 'Classic Pants', 12);
INSERT INTO [Styles] VALUES (13, NULL, NULL, 'Classic Vest', 13, NULL, NULL, NULL, NULL, NULL, NULL, 'Boxers', 13, NULL, NULL, NULL, NULL, NULL, NULL, 'Cape', 13, 'Jeans', 13);
INSERT INTO [Styles] VALUES (14, NULL, NULL, 'Bolero Vest', 14, NULL, NULL, NULL, NULL, NULL, NULL, 'Tights', 14, NULL, NULL, NULL, NULL, NULL, NULL, 'Shrug', 14, 'Culottes', 14);
INSERT INTO [Styles] VALUES (15, NULL, NULL, 'Pinafore', 15, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Jumpsuit', 15);
INSERT INTO [Styles] VALUES (16, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Overalls', 16);
INSERT INTO [Styles] VALUES (17, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Leotard', 17);
