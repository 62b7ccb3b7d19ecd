-- CameoGrading.sdf: size ranges and grade-rule tables.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoGrading.sdf. Column types are SQL Server Compact names.

CREATE TABLE [SizeRanges] (
  [SizeRangeName] nvarchar(255) COLLATE NOCASE,
  [BodyType] int,
  [SizeCount] int,
  [Size1] nvarchar(50) COLLATE NOCASE,
  [Size2] nvarchar(50) COLLATE NOCASE,
  [Size3] nvarchar(50) COLLATE NOCASE,
  [Size4] nvarchar(50) COLLATE NOCASE,
  [Size5] nvarchar(50) COLLATE NOCASE,
  [Size6] nvarchar(50) COLLATE NOCASE,
  [Size7] nvarchar(50) COLLATE NOCASE,
  [Size8] nvarchar(50) COLLATE NOCASE,
  [Size9] nvarchar(50) COLLATE NOCASE,
  [Size10] nvarchar(50) COLLATE NOCASE,
  [Size11] nvarchar(50) COLLATE NOCASE,
  [Size12] nvarchar(50) COLLATE NOCASE,
  [Size13] nvarchar(50) COLLATE NOCASE,
  [Size14] nvarchar(50) COLLATE NOCASE,
  [Size15] nvarchar(50) COLLATE NOCASE,
  [Size16] nvarchar(50) COLLATE NOCASE,
  [Size17] nvarchar(50) COLLATE NOCASE,
  [Size18] nvarchar(50) COLLATE NOCASE,
  [Size19] nvarchar(50) COLLATE NOCASE,
  [Size20] nvarchar(50) COLLATE NOCASE,
  [BaseSize] nvarchar(50) COLLATE NOCASE,
  [iBaseSize] int
);
INSERT INTO [SizeRanges] ([SizeRangeName], [BodyType], [SizeCount], [Size1], [Size2], [Size3], [Size4], [Size5], [Size6], [BaseSize], [iBaseSize]) VALUES ('Misses 6-16', 0, 6, '6', '8', '10', '12', '14', '16', '10', 2);
INSERT INTO [SizeRanges] ([SizeRangeName], [BodyType], [SizeCount], [Size1], [Size2], [Size3], [Size4], [Size5], [Size6], [BaseSize], [iBaseSize]) VALUES ('Mens 36-46', 1, 6, '36', '38', '40', '42', '44', '46', '40', 2);
INSERT INTO [SizeRanges] ([SizeRangeName], [BodyType], [SizeCount], [Size1], [Size2], [Size3], [Size4], [Size5], [BaseSize], [iBaseSize]) VALUES ('Girls 7-14', 2, 5, '7', '8', '10', '12', '14', '10', 2);

CREATE TABLE [RuleTables] (
  [BodyType] int,
  [GradeMethod] int,
  [SizeRangeName] nvarchar(255) COLLATE NOCASE,
  [TableName] nvarchar(255) COLLATE NOCASE
);
