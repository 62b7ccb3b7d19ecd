-- CameoMaterials.sdf: materials, material groups and vendors.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoMaterials.sdf. Column types are SQL Server Compact names.

CREATE TABLE [Materials] (
  [Active] bit,
  [BSelvage] float,
  [CodeNum] nvarchar(255) COLLATE NOCASE,
  [ColorName] nvarchar(255) COLLATE NOCASE,
  [Colors] nvarchar(255) COLLATE NOCASE,
  [Construction] nvarchar(255) COLLATE NOCASE,
  [DatePurchased] nvarchar(255) COLLATE NOCASE,
  [Description] nvarchar(255) COLLATE NOCASE,
  [Direction] nvarchar(255) COLLATE NOCASE,
  [Fibers] nvarchar(255) COLLATE NOCASE,
  [MaterialGroup] nvarchar(255) COLLATE NOCASE,
  [MaterialImage] nvarchar(255) COLLATE NOCASE,
  [Name] nvarchar(255) COLLATE NOCASE,
  [Price] float,
  [Quantity] float,
  [QuantityLeft] float,
  [QuantityUnits] nvarchar(255) COLLATE NOCASE,
  [Size] float,
  [SpreadType] nvarchar(255) COLLATE NOCASE,
  [StripePlaidName] nvarchar(255) COLLATE NOCASE,
  [TSelvage] float,
  [Type] nvarchar(255) COLLATE NOCASE,
  [Vendor] nvarchar(255) COLLATE NOCASE,
  [Weight] float,
  [Width] float
);

CREATE TABLE [MaterialGroups] (
  [Name] nvarchar(255) COLLATE NOCASE,
  [Type] nvarchar(255) COLLATE NOCASE
);

CREATE TABLE [Vendors] (
  [AccountNum] nvarchar(255) COLLATE NOCASE,
  [Active] bit,
  [Address1] nvarchar(255) COLLATE NOCASE,
  [Address2] nvarchar(255) COLLATE NOCASE,
  [City] nvarchar(255) COLLATE NOCASE,
  [Contact] nvarchar(255) COLLATE NOCASE,
  [Country] nvarchar(255) COLLATE NOCASE,
  [DateEntered] nvarchar(255) COLLATE NOCASE,
  [Email] nvarchar(255) COLLATE NOCASE,
  [Fax] nvarchar(255) COLLATE NOCASE,
  [Notes] nvarchar(255) COLLATE NOCASE,
  [State] nvarchar(255) COLLATE NOCASE,
  [TaxID] nvarchar(255) COLLATE NOCASE,
  [Telephone] nvarchar(255) COLLATE NOCASE,
  [Terms] nvarchar(255) COLLATE NOCASE,
  [VendorName] nvarchar(255) COLLATE NOCASE,
  [Website] nvarchar(255) COLLATE NOCASE,
  [ZipCode] nvarchar(255) COLLATE NOCASE
);

CREATE TABLE [ColorPalettes] (
  [Name] nvarchar(255) COLLATE NOCASE PRIMARY KEY,
  [NumColors] int,
  [Color0] int,
  [ColorCode0] nvarchar(50) COLLATE NOCASE,
  [ColorName0] nvarchar(100) COLLATE NOCASE,
  [Color1] int,
  [ColorCode1] nvarchar(50) COLLATE NOCASE,
  [ColorName1] nvarchar(100) COLLATE NOCASE,
  [Color2] int,
  [ColorCode2] nvarchar(50) COLLATE NOCASE,
  [ColorName2] nvarchar(100) COLLATE NOCASE,
  [Color3] int,
  [ColorCode3] nvarchar(50) COLLATE NOCASE,
  [ColorName3] nvarchar(100) COLLATE NOCASE,
  [Color4] int,
  [ColorCode4] nvarchar(50) COLLATE NOCASE,
  [ColorName4] nvarchar(100) COLLATE NOCASE,
  [Color5] int,
  [ColorCode5] nvarchar(50) COLLATE NOCASE,
  [ColorName5] nvarchar(100) COLLATE NOCASE,
  [Color6] int,
  [ColorCode6] nvarchar(50) COLLATE NOCASE,
  [ColorName6] nvarchar(100) COLLATE NOCASE,
  [Color7] int,
  [ColorCode7] nvarchar(50) COLLATE NOCASE,
  [ColorName7] nvarchar(100) COLLATE NOCASE,
  [Color8] int,
  [ColorCode8] nvarchar(50) COLLATE NOCASE,
  [ColorName8] nvarchar(100) COLLATE NOCASE,
  [Color9] int,
  [ColorCode9] nvarchar(50) COLLATE NOCASE,
  [ColorName9] nvarchar(100) COLLATE NOCASE
);
INSERT INTO [ColorPalettes] ([Name], [NumColors], [Color0], [Color1], [Color2], [Color3], [Color4], [Color5], [Color6], [Color7], [Color8], [Color9], [ColorCode0], [ColorCode1], [ColorCode2], [ColorCode3], [ColorCode4], [ColorCode5], [ColorCode6], [ColorCode7], [ColorCode8], [ColorCode9], [ColorName0], [ColorName1], [ColorName2], [ColorName3], [ColorName4], [ColorName5], [ColorName6], [ColorName7], [ColorName8], [ColorName9]) VALUES ('Basics', 3, -65536, -16776961, -16777216, 0, 0, 0, 0, 0, 0, 0, 'R01', 'B01', 'K01', '', '', '', '', '', '', '', 'Red', 'Blue', 'Black', '', '', '', '', '', '', '');

CREATE TABLE [StripesPlaids] (
  [Name] nvarchar(255) COLLATE NOCASE PRIMARY KEY,
  [RepeatWidth] float,
  [RepeatLength] float,
  [SpreadType] int,
  [StripeWidths] nvarchar(4000) COLLATE NOCASE,
  [WidthColors] nvarchar(4000) COLLATE NOCASE,
  [StripeLengths] nvarchar(4000) COLLATE NOCASE,
  [LengthColors] nvarchar(4000) COLLATE NOCASE
);
INSERT INTO [StripesPlaids] ([Name], [RepeatWidth], [RepeatLength], [SpreadType], [StripeWidths], [WidthColors], [StripeLengths], [LengthColors]) VALUES ('Gingham', 2.0, 2.0, 0, '0.5;1.5', '-16776961;-16776961', '0.5;1.5', '-16776961;-16776961');
