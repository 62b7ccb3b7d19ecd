-- CameoStyles.sdf: the suite's shared settings, styles, clients and measurement charts.
-- SQLite script; data/Data.proj builds it into bin/Databases/CameoStyles.sdf. Column types are SQL Server Compact names.

CREATE TABLE [Settings] (
  [ID] int PRIMARY KEY,
  [AllToBlack] bit,
  [BodyType] int,
  [Email] nvarchar(255) COLLATE NOCASE,
  [LastUpdate] nvarchar(255) COLLATE NOCASE,
  [LineWidth] int,
  [Name] nvarchar(255) COLLATE NOCASE,
  [OpenPDS] bit,
  [OpenStyleName] nvarchar(255) COLLATE NOCASE,
  [OptionalData] bit,
  [PrintMarks] bit,
  [SessionCode] nvarchar(255) COLLATE NOCASE,
  [SkinName] nvarchar(255) COLLATE NOCASE,
  [Telephone] nvarchar(255) COLLATE NOCASE,
  [TouchMode] bit,
  [Units] int,
  [Upgraded] bit
);
INSERT INTO [Settings] ([ID], [AllToBlack], [BodyType], [Email], [LastUpdate], [LineWidth], [Name], [OpenPDS], [OpenStyleName], [OptionalData], [PrintMarks], [SessionCode], [SkinName], [Telephone], [TouchMode], [Units], [Upgraded]) VALUES (0, 0, 0, NULL, NULL, 0, NULL, 0, NULL, 0, 0, NULL, NULL, NULL, 0, 0, 0);

CREATE TABLE [Config] (
  [ID] int PRIMARY KEY,
  [LaunchInstance] bit,
  [OpenExpand] bit,
  [RemindPrintMarks] bit,
  [RemindPrintNoSeams] bit,
  [RemindPrintPDF] bit,
  [RemindTakeMeas] bit,
  [RemindUpdate] bit,
  [SaveExpand] bit,
  [ShowAllCharts] bit,
  [ShowNoPatternSheets] bit,
  [ShowNoSpecSheets] bit,
  [ShowPatternSheets] bit,
  [ShowSloper] bit,
  [ShowSpecSheets] bit,
  [StylesExpand] bit
);
INSERT INTO [Config] ([ID], [LaunchInstance], [OpenExpand], [RemindPrintMarks], [RemindPrintNoSeams], [RemindPrintPDF], [RemindTakeMeas], [RemindUpdate], [SaveExpand], [ShowAllCharts], [ShowNoPatternSheets], [ShowNoSpecSheets], [ShowPatternSheets], [ShowSloper], [ShowSpecSheets], [StylesExpand]) VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 1, 1, 0, 1, 0);

CREATE TABLE [FilePaths] (
  [ID] int PRIMARY KEY,
  [LastCADOpenPath] nvarchar(255) COLLATE NOCASE,
  [LastCADSavePath] nvarchar(255) COLLATE NOCASE,
  [LastReportOpenPath] nvarchar(255) COLLATE NOCASE,
  [LastReportSavePath] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [FilePaths] ([ID], [LastCADOpenPath], [LastCADSavePath], [LastReportOpenPath], [LastReportSavePath]) VALUES (0, NULL, NULL, NULL, NULL);

CREATE TABLE [FormSettings] (
  [ID] int PRIMARY KEY,
  [formDockerX] int,
  [formDockerY] int,
  [formHelpHeight] float,
  [formHelpWidth] float,
  [formHelpX] int,
  [formHelpY] int,
  [formMainHeight] float,
  [formMainWidth] float,
  [formMainX] int,
  [formMainY] int,
  [formTapeMeasX] int,
  [formTapeMeasY] int,
  [formTextX] int,
  [formTextY] int,
  [WindowState] int
);
INSERT INTO [FormSettings] ([ID], [formDockerX], [formDockerY], [formHelpHeight], [formHelpWidth], [formHelpX], [formHelpY], [formMainHeight], [formMainWidth], [formMainX], [formMainY], [formTapeMeasX], [formTapeMeasY], [formTextX], [formTextY], [WindowState]) VALUES (0, 200, 200, 800, 1000, 200, 200, 900, 1300, 200, 100, 200, 200, 200, 200, 0);

CREATE TABLE [MeasureSettings] (
  [ID] int PRIMARY KEY,
  [CalcBraBustCir] bit,
  [CalcBraBustPt] bit,
  [CalcBustCurve] bit,
  [CalcBustMound] bit,
  [CalcBustRadius] bit,
  [ChartType] int,
  [ChildsChartName] nvarchar(255) COLLATE NOCASE,
  [DMeasText1] nvarchar(255) COLLATE NOCASE,
  [DMeasText10] nvarchar(255) COLLATE NOCASE,
  [DMeasText2] nvarchar(255) COLLATE NOCASE,
  [DMeasText3] nvarchar(255) COLLATE NOCASE,
  [DMeasText4] nvarchar(255) COLLATE NOCASE,
  [DMeasText5] nvarchar(255) COLLATE NOCASE,
  [DMeasText6] nvarchar(255) COLLATE NOCASE,
  [DMeasText7] nvarchar(255) COLLATE NOCASE,
  [DMeasText8] nvarchar(255) COLLATE NOCASE,
  [DMeasText9] nvarchar(255) COLLATE NOCASE,
  [MeasLabelDefaults] bit,
  [MensChartName] nvarchar(255) COLLATE NOCASE,
  [WomensChartName] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [MeasureSettings] ([ID], [CalcBraBustCir], [CalcBraBustPt], [CalcBustCurve], [CalcBustMound], [CalcBustRadius], [ChartType], [ChildsChartName], [DMeasText1], [DMeasText10], [DMeasText2], [DMeasText3], [DMeasText4], [DMeasText5], [DMeasText6], [DMeasText7], [DMeasText8], [DMeasText9], [MeasLabelDefaults], [MensChartName], [WomensChartName]) VALUES (0, 0, 0, 0, 0, 0, 1, 'Cameo_Sample_Client_Child', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 1, 'Cameo_Sample_Client_Men', 'Cameo_Sample_Client_Women');

CREATE TABLE [ReportSettings] (
  [ID] int PRIMARY KEY,
  [BodyColor] int,
  [BodyFont] nvarchar(255) COLLATE NOCASE,
  [BodyFontSize] float,
  [BulletColor] int,
  [BulletFont] nvarchar(255) COLLATE NOCASE,
  [BulletFontSize] float,
  [BulletSymbol] int,
  [IncludeSectionDividers] bit,
  [iSectionDividerStyle] int,
  [SectionDividerColor] int,
  [SectionDividerFontSize] float,
  [SectionTitleColor] int,
  [SectionTitleFont] nvarchar(255) COLLATE NOCASE,
  [SectionTitleFontSize] float,
  [StepLabelColor] int,
  [StepLabelFont] nvarchar(255) COLLATE NOCASE,
  [StepLabelFontSize] float,
  [TableBodyColor] int,
  [TableBodyFont] nvarchar(255) COLLATE NOCASE,
  [TableBodyFontSize] float
);
INSERT INTO [ReportSettings] ([ID], [BodyColor], [BodyFont], [BodyFontSize], [BulletColor], [BulletFont], [BulletFontSize], [BulletSymbol], [IncludeSectionDividers], [iSectionDividerStyle], [SectionDividerColor], [SectionDividerFontSize], [SectionTitleColor], [SectionTitleFont], [SectionTitleFontSize], [StepLabelColor], [StepLabelFont], [StepLabelFontSize], [TableBodyColor], [TableBodyFont], [TableBodyFontSize]) VALUES (0, -16777216, 'Verdana', 10, -16777216, 'Verdana', 10, 8226, 1, 0, -16777216, 10, -16777216, 'Verdana', 14, -16777216, 'Verdana', 10, -16777216, 'Verdana', 10);

CREATE TABLE [ReportData] (
  [ID] int PRIMARY KEY,
  [BaseSize] bit,
  [BodyType] bit,
  [Company] bit,
  [DateCreated] bit,
  [GarmentType] bit,
  [PatternsList] bit,
  [Season] bit,
  [SizeRange] bit,
  [StyleDescription] bit,
  [StyleName] bit,
  [StyleNum] bit,
  [StyleVersion] bit
);
INSERT INTO [ReportData] ([ID], [BaseSize], [BodyType], [Company], [DateCreated], [GarmentType], [PatternsList], [Season], [SizeRange], [StyleDescription], [StyleName], [StyleNum], [StyleVersion]) VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);

CREATE TABLE [PDSSettings] (
  [ID] int PRIMARY KEY,
  [CEColor] int,
  [CEStyle] int,
  [CEWidth] int,
  [COColor] int,
  [COStyle] int,
  [COWidth] int,
  [DEColor] int,
  [DEStyle] int,
  [DEWidth] int,
  [DHColor] int,
  [DHWidth] int,
  [FEColor] int,
  [FEStyle] int,
  [FEWidth] int,
  [FontName] nvarchar(255) COLLATE NOCASE,
  [GEColor] int,
  [GEStyle] int,
  [GEWidth] int,
  [GRColor] int,
  [GRStyle] int,
  [GRWidth] int,
  [IEColor] int,
  [IEStyle] int,
  [IEWidth] int,
  [Justify] int,
  [LineColor] int,
  [LineStyle] int,
  [LineType] int,
  [LineWidth] float,
  [MLColor] int,
  [MLStyle] int,
  [MLWidth] int,
  [NEColor] int,
  [NEWidth] int,
  [PLColor] int,
  [PLStyle] int,
  [PLWidth] int,
  [SeamAll] float,
  [SEColor] int,
  [SEStyle] int,
  [SEWidth] int,
  [ShowSuperTips] bit,
  [STColor] int,
  [STStyle] int,
  [STWidth] int,
  [SYColor] int,
  [SYWidth] int,
  [TextAngle] float,
  [TextColor] int,
  [TextHeight] float
);
INSERT INTO [PDSSettings] ([ID], [CEColor], [CEStyle], [CEWidth], [COColor], [COStyle], [COWidth], [DEColor], [DEStyle], [DEWidth], [DHColor], [DHWidth], [FEColor], [FEStyle], [FEWidth], [FontName], [GEColor], [GEStyle], [GEWidth], [GRColor], [GRStyle], [GRWidth], [IEColor], [IEStyle], [IEWidth], [Justify], [LineColor], [LineStyle], [LineType], [LineWidth], [MLColor], [MLStyle], [MLWidth], [NEColor], [NEWidth], [PLColor], [PLStyle], [PLWidth], [SeamAll], [SEColor], [SEStyle], [SEWidth], [ShowSuperTips], [STColor], [STStyle], [STWidth], [SYColor], [SYWidth], [TextAngle], [TextColor], [TextHeight]) VALUES (0, -11179217, 0, 0, -4565549, 0, 0, -2987746, 0, 0, -6737204, 0, -5374161, 0, 0, 'Verdana', -16777216, 0, 0, -4684277, 0, 0, -8689426, 0, 0, 0, -16777077, 0, 14, 0, -8355712, 0, 0, -16777216, 0, -7357301, 0, 0, 0, -16777077, 0, 0, 1, -38476, 0, 0, -14774017, 0, 0, -16777216, 0.15);

CREATE TABLE [TDRSettings] (
  [ID] int PRIMARY KEY,
  [FontName] nvarchar(255) COLLATE NOCASE,
  [ObjLineColor] int,
  [ObjLineStyle] int,
  [ObjLineType] int,
  [ObjLineWidth] int,
  [OpenFileName] nvarchar(255) COLLATE NOCASE,
  [ShowSuperTips] bit,
  [TextAngle] float,
  [TextColor] int,
  [TextHeight] float,
  [TextJustify] int
);
INSERT INTO [TDRSettings] ([ID], [FontName], [ObjLineColor], [ObjLineStyle], [ObjLineType], [ObjLineWidth], [OpenFileName], [ShowSuperTips], [TextAngle], [TextColor], [TextHeight], [TextJustify]) VALUES (0, 'Verdana', -16777216, 0, 14, 0, NULL, 1, 0, -16777216, 0.15, 0);

CREATE TABLE [LayoutSettings] (
  [ID] int PRIMARY KEY,
  [AllowCopy] bit,
  [AllowFlip] bit,
  [AllowFlipH] bit,
  [AllowFlipV] bit,
  [AllowMirror] bit,
  [AllowMove] bit,
  [AllowRotate] bit,
  [AllowScale] bit,
  [AllowTilt] bit,
  [FontName] nvarchar(255) COLLATE NOCASE,
  [LayAll] bit,
  [MaxTilt] int,
  [MoveIncrement] float,
  [PrintBottom] bit,
  [PrintClients] bit,
  [PrintCompany] bit,
  [PrintData] bit,
  [PrintDate] bit,
  [PrintEfficiency] bit,
  [PrintFoldline] bit,
  [PrintGroup] bit,
  [PrintLength] bit,
  [PrintMarks] bit,
  [PrintMaterial] bit,
  [PrintName] bit,
  [PrintNotes] bit,
  [PrintRect] bit,
  [PrintSizes] bit,
  [PrintSpread] bit,
  [PrintStripe] bit,
  [PrintStyles] bit,
  [PrintTop] bit,
  [PrintTotal] bit,
  [PrintWidth] bit,
  [RotateAll] bit,
  [RotateAngle] int,
  [RotateOnPlaceFlag] bit,
  [ScaleX] int,
  [ScaleY] int,
  [TextAngle] float,
  [TextColor] int,
  [TextHeight] float,
  [TextJustify] int
);
INSERT INTO [LayoutSettings] ([ID], [AllowCopy], [AllowFlip], [AllowFlipH], [AllowFlipV], [AllowMirror], [AllowMove], [AllowRotate], [AllowScale], [AllowTilt], [FontName], [LayAll], [MaxTilt], [MoveIncrement], [PrintBottom], [PrintClients], [PrintCompany], [PrintData], [PrintDate], [PrintEfficiency], [PrintFoldline], [PrintGroup], [PrintLength], [PrintMarks], [PrintMaterial], [PrintName], [PrintNotes], [PrintRect], [PrintSizes], [PrintSpread], [PrintStripe], [PrintStyles], [PrintTop], [PrintTotal], [PrintWidth], [RotateAll], [RotateAngle], [RotateOnPlaceFlag], [ScaleX], [ScaleY], [TextAngle], [TextColor], [TextHeight], [TextJustify]) VALUES (0, 1, 1, 1, 1, 1, 1, 1, 1, 0, 'Verdana', 0, 0, 0.125, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 10, 10, 0, -16777216, 0.15, 0);

CREATE TABLE [CompanyInfo] (
  [ID] int PRIMARY KEY,
  [Address1] nvarchar(255) COLLATE NOCASE,
  [Address2] nvarchar(255) COLLATE NOCASE,
  [City] nvarchar(255) COLLATE NOCASE,
  [Company] nvarchar(255) COLLATE NOCASE,
  [Contact] nvarchar(255) COLLATE NOCASE,
  [Country] nvarchar(255) COLLATE NOCASE,
  [Email] nvarchar(255) COLLATE NOCASE,
  [Fax] nvarchar(255) COLLATE NOCASE,
  [Logo] nvarchar(255) COLLATE NOCASE,
  [Phone] nvarchar(255) COLLATE NOCASE,
  [State] nvarchar(255) COLLATE NOCASE,
  [Watermark] nvarchar(255) COLLATE NOCASE,
  [Website] nvarchar(255) COLLATE NOCASE,
  [ZipCode] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [CompanyInfo] ([ID], [Address1], [Address2], [City], [Company], [Contact], [Country], [Email], [Fax], [Logo], [Phone], [State], [Watermark], [Website], [ZipCode]) VALUES (0, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL);

CREATE TABLE [GarmentType] (
  [BodyType] int,
  [Custom] bit,
  [GarmentType] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Blouses', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Dresses', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Jackets', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Jumpsuits', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Pants', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Sheaths', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Skirts', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Accessories', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Foundation', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Activewear', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Swimwear', 0, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Shirts', 1, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Jackets', 1, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Pants', 1, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Accessories', 1, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Activewear', 1, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Swimwear', 1, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Tops', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Dresses', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Jackets', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Jumpsuits', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Pants', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Skirts', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Infants', 2, 0);
INSERT INTO [GarmentType] ([GarmentType], [BodyType], [Custom]) VALUES ('Toddlers', 2, 0);

CREATE TABLE [Seasons] (
  [Season] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [Seasons] ([Season]) VALUES ('Spring');
INSERT INTO [Seasons] ([Season]) VALUES ('Summer');
INSERT INTO [Seasons] ([Season]) VALUES ('Fall');
INSERT INTO [Seasons] ([Season]) VALUES ('Winter');
INSERT INTO [Seasons] ([Season]) VALUES ('Holiday');
INSERT INTO [Seasons] ([Season]) VALUES ('Resort');

CREATE TABLE [PDSRecentFiles] (
  [ID] int PRIMARY KEY,
  [Recent1] nvarchar(255) COLLATE NOCASE,
  [Recent10] nvarchar(255) COLLATE NOCASE,
  [Recent11] nvarchar(255) COLLATE NOCASE,
  [Recent12] nvarchar(255) COLLATE NOCASE,
  [Recent13] nvarchar(255) COLLATE NOCASE,
  [Recent14] nvarchar(255) COLLATE NOCASE,
  [Recent15] nvarchar(255) COLLATE NOCASE,
  [Recent16] nvarchar(255) COLLATE NOCASE,
  [Recent17] nvarchar(255) COLLATE NOCASE,
  [Recent18] nvarchar(255) COLLATE NOCASE,
  [Recent19] nvarchar(255) COLLATE NOCASE,
  [Recent2] nvarchar(255) COLLATE NOCASE,
  [Recent20] nvarchar(255) COLLATE NOCASE,
  [Recent3] nvarchar(255) COLLATE NOCASE,
  [Recent4] nvarchar(255) COLLATE NOCASE,
  [Recent5] nvarchar(255) COLLATE NOCASE,
  [Recent6] nvarchar(255) COLLATE NOCASE,
  [Recent7] nvarchar(255) COLLATE NOCASE,
  [Recent8] nvarchar(255) COLLATE NOCASE,
  [Recent9] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [PDSRecentFiles] ([ID], [Recent1], [Recent10], [Recent11], [Recent12], [Recent13], [Recent14], [Recent15], [Recent16], [Recent17], [Recent18], [Recent19], [Recent2], [Recent20], [Recent3], [Recent4], [Recent5], [Recent6], [Recent7], [Recent8], [Recent9]) VALUES (0, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL);

CREATE TABLE [TDRRecentFiles] (
  [ID] int PRIMARY KEY,
  [Recent1] nvarchar(255) COLLATE NOCASE,
  [Recent10] nvarchar(255) COLLATE NOCASE,
  [Recent11] nvarchar(255) COLLATE NOCASE,
  [Recent12] nvarchar(255) COLLATE NOCASE,
  [Recent13] nvarchar(255) COLLATE NOCASE,
  [Recent14] nvarchar(255) COLLATE NOCASE,
  [Recent15] nvarchar(255) COLLATE NOCASE,
  [Recent16] nvarchar(255) COLLATE NOCASE,
  [Recent17] nvarchar(255) COLLATE NOCASE,
  [Recent18] nvarchar(255) COLLATE NOCASE,
  [Recent19] nvarchar(255) COLLATE NOCASE,
  [Recent2] nvarchar(255) COLLATE NOCASE,
  [Recent20] nvarchar(255) COLLATE NOCASE,
  [Recent3] nvarchar(255) COLLATE NOCASE,
  [Recent4] nvarchar(255) COLLATE NOCASE,
  [Recent5] nvarchar(255) COLLATE NOCASE,
  [Recent6] nvarchar(255) COLLATE NOCASE,
  [Recent7] nvarchar(255) COLLATE NOCASE,
  [Recent8] nvarchar(255) COLLATE NOCASE,
  [Recent9] nvarchar(255) COLLATE NOCASE
);
INSERT INTO [TDRRecentFiles] ([ID], [Recent1], [Recent10], [Recent11], [Recent12], [Recent13], [Recent14], [Recent15], [Recent16], [Recent17], [Recent18], [Recent19], [Recent2], [Recent20], [Recent3], [Recent4], [Recent5], [Recent6], [Recent7], [Recent8], [Recent9]) VALUES (0, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL);

CREATE TABLE [Styles] (
  [AboveWaistDart] int,
  [ArmscyeDart] int,
  [BelowWaistDart] int,
  [BodySide] nvarchar(255) COLLATE NOCASE,
  [BodyType] int,
  [Buffer] float,
  [CenterDart] int,
  [CGRGradeMethod] int,
  [CGRGradingDone] bit,
  [CGRTableName] nvarchar(255) COLLATE NOCASE,
  [ColorPalette] nvarchar(255) COLLATE NOCASE,
  [Colors] nvarchar(255) COLLATE NOCASE,
  [CostSheet] bit,
  [DateCreated] nvarchar(100) COLLATE NOCASE,
  [Description] nvarchar(255) COLLATE NOCASE,
  [GarmentType] nvarchar(255) COLLATE NOCASE,
  [LayoutSaved] bit,
  [MGRGradeMethod] int,
  [MGRGradingDone] bit,
  [MGRTableName] nvarchar(255) COLLATE NOCASE,
  [MTFDone] bit,
  [NeckDart] int,
  [NumDarts] int,
  [NumPieces] int,
  [PatternSheet] bit,
  [PatternSpecSheet] bit DEFAULT 0,
  [PieceNames] nvarchar(255) COLLATE NOCASE,
  [PieceTypes] nvarchar(255) COLLATE NOCASE,
  [RulesDone] int,
  [Schedule] bit,
  [Season] nvarchar(255) COLLATE NOCASE,
  [SewingSpecSheet] bit,
  [ShoulderDart] int,
  [SideDart] int,
  [SizeRange] nvarchar(255) COLLATE NOCASE,
  [Sketch] nvarchar(255) COLLATE NOCASE,
  [SpecSheet] bit,
  [StyleActive] bit,
  [StyleName] nvarchar(255) COLLATE NOCASE,
  [StyleNum] nvarchar(255) COLLATE NOCASE,
  [StyleType] int,
  [TagsDone] int,
  [TechDrawing] nvarchar(255) COLLATE NOCASE,
  [Upgraded] bit
);
INSERT INTO [Styles] ([AboveWaistDart], [ArmscyeDart], [BelowWaistDart], [BodySide], [BodyType], [Buffer], [CenterDart], [CGRGradeMethod], [CGRGradingDone], [CGRTableName], [ColorPalette], [Colors], [CostSheet], [DateCreated], [Description], [GarmentType], [LayoutSaved], [MGRGradeMethod], [MGRGradingDone], [MGRTableName], [MTFDone], [NeckDart], [NumDarts], [NumPieces], [PatternSheet], [PatternSpecSheet], [PieceNames], [PieceTypes], [RulesDone], [Schedule], [Season], [SewingSpecSheet], [ShoulderDart], [SideDart], [SizeRange], [Sketch], [SpecSheet], [StyleActive], [StyleName], [StyleNum], [StyleType], [TagsDone], [TechDrawing], [Upgraded]) VALUES (0, 0, 0, '0,1,', 0, 0, 0, 0, 0, '', '', '', 0, '2025-03-05', '', 'Blouses', 0, 0, 0, '', 0, 0, 0, 2, 0, 0, 'FRONT,BACK,', 'Bodice,Bodice,', 0, 0, 'Spring', 0, 0, 0, '', '', 0, 1, 'Made to Fit Sample', 'MTF100', 0, 2, '', 0);
INSERT INTO [Styles] ([AboveWaistDart], [ArmscyeDart], [BelowWaistDart], [BodySide], [BodyType], [Buffer], [CenterDart], [CGRGradeMethod], [CGRGradingDone], [CGRTableName], [ColorPalette], [Colors], [CostSheet], [DateCreated], [Description], [GarmentType], [LayoutSaved], [MGRGradeMethod], [MGRGradingDone], [MGRTableName], [MTFDone], [NeckDart], [NumDarts], [NumPieces], [PatternSheet], [PatternSpecSheet], [PieceNames], [PieceTypes], [RulesDone], [Schedule], [Season], [SewingSpecSheet], [ShoulderDart], [SideDart], [SizeRange], [Sketch], [SpecSheet], [StyleActive], [StyleName], [StyleNum], [StyleType], [TagsDone], [TechDrawing], [Upgraded]) VALUES (0, 0, 0, '', 0, 0, 0, 0, 0, '', '', '', 0, '2025-03-01', '', 'Skirts', 0, 0, 0, '', 0, 0, 0, 0, 0, 0, '', '', 0, 0, 'Summer', 0, 0, 0, '', '', 0, 1, 'Basic Skirt', 'ST100', 0, 0, '', 0);
INSERT INTO [Styles] ([AboveWaistDart], [ArmscyeDart], [BelowWaistDart], [BodySide], [BodyType], [Buffer], [CenterDart], [CGRGradeMethod], [CGRGradingDone], [CGRTableName], [ColorPalette], [Colors], [CostSheet], [DateCreated], [Description], [GarmentType], [LayoutSaved], [MGRGradeMethod], [MGRGradingDone], [MGRTableName], [MTFDone], [NeckDart], [NumDarts], [NumPieces], [PatternSheet], [PatternSpecSheet], [PieceNames], [PieceTypes], [RulesDone], [Schedule], [Season], [SewingSpecSheet], [ShoulderDart], [SideDart], [SizeRange], [Sketch], [SpecSheet], [StyleActive], [StyleName], [StyleNum], [StyleType], [TagsDone], [TechDrawing], [Upgraded]) VALUES (0, 0, 0, '0,1,', 0, 0, 0, 0, 1, '', '', '', 0, '2025-03-10', '', 'Blouses', 0, 0, 0, '', 1, 0, 0, 2, 0, 0, 'FRONT,BACK,', 'Bodice,Bodice,', 0, 0, 'Spring', 0, 0, 0, 'Misses 6-16', '', 0, 1, 'Marker Layout Sample', 'LYT100', 0, 0, '', 0);

CREATE TABLE [StyleSchedules] (
  [StyleNum] nvarchar(255) COLLATE NOCASE,
  [BodyType] int,
  [Milestone0] nvarchar(255) COLLATE NOCASE,
  [Milestone1] nvarchar(255) COLLATE NOCASE,
  [Milestone2] nvarchar(255) COLLATE NOCASE,
  [Milestone3] nvarchar(255) COLLATE NOCASE,
  [Milestone4] nvarchar(255) COLLATE NOCASE,
  [Milestone5] nvarchar(255) COLLATE NOCASE,
  [Milestone6] nvarchar(255) COLLATE NOCASE,
  [Milestone7] nvarchar(255) COLLATE NOCASE,
  [Milestone8] nvarchar(255) COLLATE NOCASE,
  [Milestone9] nvarchar(255) COLLATE NOCASE,
  [Milestone10] nvarchar(255) COLLATE NOCASE,
  [Milestone11] nvarchar(255) COLLATE NOCASE,
  [Target0] nvarchar(255) COLLATE NOCASE,
  [Target1] nvarchar(255) COLLATE NOCASE,
  [Target2] nvarchar(255) COLLATE NOCASE,
  [Target3] nvarchar(255) COLLATE NOCASE,
  [Target4] nvarchar(255) COLLATE NOCASE,
  [Target5] nvarchar(255) COLLATE NOCASE,
  [Target6] nvarchar(255) COLLATE NOCASE,
  [Target7] nvarchar(255) COLLATE NOCASE,
  [Target8] nvarchar(255) COLLATE NOCASE,
  [Target9] nvarchar(255) COLLATE NOCASE,
  [Target10] nvarchar(255) COLLATE NOCASE,
  [Target11] nvarchar(255) COLLATE NOCASE,
  [Actual0] nvarchar(255) COLLATE NOCASE,
  [Actual1] nvarchar(255) COLLATE NOCASE,
  [Actual2] nvarchar(255) COLLATE NOCASE,
  [Actual3] nvarchar(255) COLLATE NOCASE,
  [Actual4] nvarchar(255) COLLATE NOCASE,
  [Actual5] nvarchar(255) COLLATE NOCASE,
  [Actual6] nvarchar(255) COLLATE NOCASE,
  [Actual7] nvarchar(255) COLLATE NOCASE,
  [Actual8] nvarchar(255) COLLATE NOCASE,
  [Actual9] nvarchar(255) COLLATE NOCASE,
  [Actual10] nvarchar(255) COLLATE NOCASE,
  [Actual11] nvarchar(255) COLLATE NOCASE,
  [By0] nvarchar(255) COLLATE NOCASE,
  [By1] nvarchar(255) COLLATE NOCASE,
  [By2] nvarchar(255) COLLATE NOCASE,
  [By3] nvarchar(255) COLLATE NOCASE,
  [By4] nvarchar(255) COLLATE NOCASE,
  [By5] nvarchar(255) COLLATE NOCASE,
  [By6] nvarchar(255) COLLATE NOCASE,
  [By7] nvarchar(255) COLLATE NOCASE,
  [By8] nvarchar(255) COLLATE NOCASE,
  [By9] nvarchar(255) COLLATE NOCASE,
  [By10] nvarchar(255) COLLATE NOCASE,
  [By11] nvarchar(255) COLLATE NOCASE,
  [UseDate0] bit,
  [UseDate1] bit,
  [UseDate2] bit,
  [UseDate3] bit,
  [UseDate4] bit,
  [UseDate5] bit,
  [UseDate6] bit,
  [UseDate7] bit,
  [UseDate8] bit,
  [UseDate9] bit,
  [UseDate10] bit,
  [UseDate11] bit
);

CREATE TABLE [Clients] (
  [Address1] nvarchar(255) COLLATE NOCASE,
  [Address2] nvarchar(255) COLLATE NOCASE,
  [ChartActive] bit,
  [City] nvarchar(255) COLLATE NOCASE,
  [Company] nvarchar(255) COLLATE NOCASE,
  [Country] nvarchar(255) COLLATE NOCASE,
  [DateEntered] nvarchar(255) COLLATE NOCASE,
  [Email] nvarchar(255) COLLATE NOCASE,
  [Fax] nvarchar(255) COLLATE NOCASE,
  [FirstName] nvarchar(255) COLLATE NOCASE,
  [LastName] nvarchar(255) COLLATE NOCASE,
  [Notes] nvarchar(255) COLLATE NOCASE,
  [Phone] nvarchar(255) COLLATE NOCASE,
  [Photo] nvarchar(255) COLLATE NOCASE,
  [State] nvarchar(255) COLLATE NOCASE,
  [Title] nvarchar(255) COLLATE NOCASE,
  [URL] nvarchar(255) COLLATE NOCASE,
  [Zip] nvarchar(255) COLLATE NOCASE
);

CREATE TABLE [Charts] (
  [Age] nvarchar(255) COLLATE NOCASE,
  [Bicep] float,
  [BodyType] int,
  [BraBustCir] float,
  [BraBustPt] float,
  [BraSize] nvarchar(255) COLLATE NOCASE,
  [BSlope] float,
  [BustCurve] float,
  [BustDepth] float,
  [BustMound] float,
  [BustPt] float,
  [BustRadius] float,
  [BWidth] float,
  [Cb] float,
  [ChartActive] bit,
  [ChartName] nvarchar(255) COLLATE NOCASE,
  [ChartType] int,
  [Chest] float,
  [CrotchLength] float,
  [DateEntered] nvarchar(255) COLLATE NOCASE,
  [Height] float,
  [Hip] float,
  [Image1Data] image,
  [Image2Data] image,
  [Image3Data] image,
  [Neck] float,
  [Notes] nvarchar(255) COLLATE NOCASE,
  [Photo1] nvarchar(255) COLLATE NOCASE,
  [Photo2] nvarchar(255) COLLATE NOCASE,
  [Photo3] nvarchar(255) COLLATE NOCASE,
  [ShWrist] float,
  [Units] int,
  [Waist] float
);
INSERT INTO [Charts] ([ChartName], [BodyType], [ChartType], [Units], [ChartActive], [Chest], [Cb], [BWidth], [BSlope], [Neck], [Waist], [Hip], [CrotchLength], [ShWrist], [Bicep], [Height], [BustDepth], [BustPt], [BraBustCir], [BraBustPt], [BustMound], [BustCurve], [BustRadius], [BraSize], [Age]) VALUES ('Cameo_Sample_Client_Women', 0, 1, 0, 1, 36.0, 16.5, 14.5, 17.0, 14.0, 28.0, 38.0, 27.0, 23.0, 11.0, 65.0, 10.0, 7.5, 36.0, 7.5, 12.0, 14.0, 3.5, '34B', '30');
INSERT INTO [Charts] ([ChartName], [BodyType], [ChartType], [Units], [ChartActive], [Chest], [Cb], [BWidth], [BSlope], [Neck], [Waist], [Hip], [CrotchLength], [ShWrist], [Bicep], [Height], [Age]) VALUES ('Cameo_Sample_Client_Men', 1, 1, 0, 1, 40.0, 18.0, 16.5, 19.0, 15.5, 34.0, 40.0, 28.0, 25.0, 13.0, 70.0, '35');
INSERT INTO [Charts] ([ChartName], [BodyType], [ChartType], [Units], [ChartActive], [Chest], [Cb], [BWidth], [BSlope], [Neck], [Waist], [Hip], [CrotchLength], [ShWrist], [Bicep], [Height], [Age]) VALUES ('Cameo_Sample_Client_Child', 2, 1, 0, 1, 26.0, 11.0, 10.5, 13.0, 11.5, 23.0, 27.0, 20.0, 15.5, 7.5, 48.0, '7');
INSERT INTO [Charts] ([ChartName], [BodyType], [ChartType], [Units], [ChartActive], [Chest], [Cb], [BWidth], [BSlope], [Neck], [Waist], [Hip], [CrotchLength], [ShWrist], [Bicep], [Height], [BustDepth], [BustPt]) VALUES ('Size 10', 0, 2, 0, 1, 36.0, 16.5, 14.0, 17.0, 14.0, 28.0, 38.0, 27.0, 23.0, 11.0, 64.0, 9.5, 7.5);
INSERT INTO [Charts] ([ChartName], [BodyType], [ChartType], [Units], [ChartActive], [Chest], [Cb], [BWidth], [BSlope], [Neck], [Waist], [Hip], [CrotchLength], [ShWrist], [Bicep], [Height], [BustDepth], [BustPt]) VALUES ('Jane Doe', 0, 1, 0, 1, 38.0, 16.5, 14.0, 17.0, 14.0, 30.0, 40.0, 27.0, 23.0, 11.0, 64.0, 9.5, 7.5);

CREATE TABLE [ChartsOptional] (
  [ChartName] nvarchar(255) COLLATE NOCASE,
  [ElbowLength] float,
  [FloorLength] int,
  [HighHipCir] float,
  [InseamLength] int,
  [KneeDepth] int,
  [KneeLength] int,
  [Meas1] float,
  [Meas10] float,
  [Meas10Text] nvarchar(255) COLLATE NOCASE,
  [Meas1Text] nvarchar(255) COLLATE NOCASE,
  [Meas2] float,
  [Meas2Text] nvarchar(255) COLLATE NOCASE,
  [Meas3] float,
  [Meas3Text] nvarchar(255) COLLATE NOCASE,
  [Meas4] float,
  [Meas4Text] nvarchar(255) COLLATE NOCASE,
  [Meas5] float,
  [Meas5Text] nvarchar(255) COLLATE NOCASE,
  [Meas6] float,
  [Meas6Text] nvarchar(255) COLLATE NOCASE,
  [Meas7] float,
  [Meas7Text] nvarchar(255) COLLATE NOCASE,
  [Meas8] float,
  [Meas8Text] nvarchar(255) COLLATE NOCASE,
  [Meas9] float,
  [Meas9Text] nvarchar(255) COLLATE NOCASE,
  [ShortLength] int,
  [SideseamFloor] int,
  [UnderBust] float,
  [WristLength] float
);
INSERT INTO [ChartsOptional] ([ChartName]) VALUES ('Cameo_Sample_Client_Women');
INSERT INTO [ChartsOptional] ([ChartName]) VALUES ('Cameo_Sample_Client_Men');
INSERT INTO [ChartsOptional] ([ChartName]) VALUES ('Cameo_Sample_Client_Child');
INSERT INTO [ChartsOptional] ([ChartName]) VALUES ('Size 10');
INSERT INTO [ChartsOptional] ([ChartName]) VALUES ('Jane Doe');

CREATE TABLE [MTFClients] (
  [Coordinate] float,
  [Name] nvarchar(255) COLLATE NOCASE,
  [Rules] int,
  [XY] nvarchar(255) COLLATE NOCASE
);

CREATE TABLE [Layouts] (
  [Name] nvarchar(255) COLLATE NOCASE PRIMARY KEY,
  [LayoutType] int,
  [LayoutActive] bit,
  [BodyType] int,
  [FWidth] float,
  [FLength] float,
  [TopSelvage] float,
  [BottomSelvage] float,
  [SpreadType] nvarchar(100) COLLATE NOCASE,
  [MaterialName] nvarchar(255) COLLATE NOCASE,
  [MaterialGroup] nvarchar(255) COLLATE NOCASE,
  [StripePlaid] nvarchar(255) COLLATE NOCASE,
  [Direction] nvarchar(100) COLLATE NOCASE,
  [TotalPieceCount] int,
  [TotalPlaced] int,
  [StyleCount] int,
  [StylesList] nvarchar(4000) COLLATE NOCASE,
  [ModuleList] nvarchar(4000) COLLATE NOCASE,
  [SizesList] nvarchar(4000) COLLATE NOCASE,
  [DateSaved] nvarchar(100) COLLATE NOCASE,
  [Notes] nvarchar(4000) COLLATE NOCASE,
  [Efficiency] float,
  [Upgraded] bit
);
