-- CameoPhotos.sdf: style photos.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoPhotos.sdf. Column types are SQL Server Compact names.

CREATE TABLE [StylePhotos] (
  [GarmentType] int,
  [Image1Data] image,
  [Image2Data] image,
  [Image3Data] image,
  [Program] nvarchar(255) COLLATE NOCASE,
  [ProgramFlag] int,
  [StyleName] nvarchar(255) COLLATE NOCASE
);
