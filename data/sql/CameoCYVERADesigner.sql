-- CameoCYVERADesigner.sdf: the style names per garment type of the Men's Library (010).
-- One column per garment type as GetGarmentTypeName names it (LoadMainStylesListBox lists a column,
-- GetMainStyleTag reads <column>Tags for the picked name); the names are those 010's DrawShirt, DrawJacket,
-- DrawJumpsuit, DrawPants, DrawAccessories and DrawSlopers (modPatterns) know.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoCYVERADesigner.sdf.

CREATE TABLE [Styles] (
  [ID] int PRIMARY KEY,
  [FitGarments] nvarchar(100) COLLATE NOCASE,
  [FitGarmentsTags] int,
  [Shirts] nvarchar(100) COLLATE NOCASE,
  [ShirtsTags] int,
  [Jackets] nvarchar(100) COLLATE NOCASE,
  [JacketsTags] int,
  [Jumpsuits] nvarchar(100) COLLATE NOCASE,
  [JumpsuitsTags] int,
  [Pants] nvarchar(100) COLLATE NOCASE,
  [PantsTags] int,
  [Accessories] nvarchar(100) COLLATE NOCASE,
  [AccessoriesTags] int
);
INSERT INTO [Styles] VALUES (1, 'Fitting Shirt', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Classic', 1, 'Neck Tie', 1);
INSERT INTO [Styles] VALUES (2, 'Fitting Pants', 2, 'Tee Shirt', 2, 'Side Placket', 2, 'Tee Shirt', 2, 'Side Placket', 2, 'Bow Tie', 2);
INSERT INTO [Styles] VALUES (3, 'Fitting Leotard', 3, 'Sweatshirt', 3, 'Box', 3, 'Tank', 3, 'Classic Jeans', 3, 'Tied Bow Tie', 3);
INSERT INTO [Styles] VALUES (4, NULL, NULL, 'Tank', 4, 'Blazer', 4, 'Casual', 4, 'Sweat Pants', 4, 'Cummerbund', 4);
INSERT INTO [Styles] VALUES (5, NULL, NULL, 'Banded Tank', 5, 'Bolero', 5, 'Oversized', 5, 'Hip Huggers', 5, 'Garment Bag', 5);
INSERT INTO [Styles] VALUES (6, NULL, NULL, 'Dress Shirt', 6, 'Cape', 6, 'Dolman', 6, 'Convertible', 6, 'Laundry Bag', 6);
INSERT INTO [Styles] VALUES (7, NULL, NULL, 'Side Placket', 7, 'Panel', 7, 'Raglan', 7, 'Dojo Pants', 7, 'Bottle Carrier', 7);
INSERT INTO [Styles] VALUES (8, NULL, NULL, 'Casual Shirt', 8, 'Oversized', 8, 'Kimono', 8, 'Briefs', 8, 'Locker Caddy', 8);
INSERT INTO [Styles] VALUES (9, NULL, NULL, 'Oversized Shirt', 9, 'Casual', 9, 'Overalls', 9, 'Boxers', 9, 'Chair Caddy', 9);
INSERT INTO [Styles] VALUES (10, NULL, NULL, 'Caftan', 10, 'Dolman', 10, 'Leotard', 10, 'Work Out', 10, 'Armband Case', 10);
INSERT INTO [Styles] VALUES (11, NULL, NULL, 'Classic Vest', 11, 'Raglan', 11, 'Bodysuit', 11, 'Panel', 11, 'Laptop Case', 11);
INSERT INTO [Styles] VALUES (12, NULL, NULL, 'Bolero Vest', 12, 'Warm Up', 12, NULL, NULL, 'No Sideseam', 12, 'Laptop Sleeve', 12);
INSERT INTO [Styles] VALUES (13, NULL, NULL, 'Formal Vest', 13, 'Kimono', 13, NULL, NULL, 'No Ss Boyfriend', 13, 'Phone/MP3 Case', 13);
INSERT INTO [Styles] VALUES (14, NULL, NULL, 'Dolman', 14, 'Peplum', 14, NULL, NULL, 'Sailor', 14, 'Gadget Case', 14);
INSERT INTO [Styles] VALUES (15, NULL, NULL, 'Raglan', 15, 'Tail Coat', 15, NULL, NULL, 'Tights', 15, NULL, NULL);
INSERT INTO [Styles] VALUES (16, NULL, NULL, 'Kimono', 16, 'Jeans', 16, NULL, NULL, 'Bikini Briefs', 16, NULL, NULL);
INSERT INTO [Styles] VALUES (17, NULL, NULL, 'Hoodie', 17, 'Cardigan', 17, NULL, NULL, 'String Bikini', 17, NULL, NULL);
INSERT INTO [Styles] VALUES (18, NULL, NULL, 'Wrap Shirt', 18, 'Hooded Wrap', 18, NULL, NULL, 'Running Shorts', 18, NULL, NULL);
INSERT INTO [Styles] VALUES (19, NULL, NULL, 'Bike Shirt', 19, 'Trench Coat', 19, NULL, NULL, 'Bike Shorts', 19, NULL, NULL);
INSERT INTO [Styles] VALUES (20, NULL, NULL, 'Panel Shirt', 20, 'Poncho', 20, NULL, NULL, 'Stretch Yoke', 20, NULL, NULL);
INSERT INTO [Styles] VALUES (21, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Chevron', 21, NULL, NULL);
INSERT INTO [Styles] VALUES (22, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'Boyfriend', 22, NULL, NULL);
