-- CameoSpecTemplates.sdf: the spec sheet templates (002 creates each template's own table).
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoSpecTemplates.sdf. Column types are SQL Server Compact names.

CREATE TABLE [SpecTemplates] (
  [TemplateName] nvarchar(255) COLLATE NOCASE,
  [Type] int
);
