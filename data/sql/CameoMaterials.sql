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
