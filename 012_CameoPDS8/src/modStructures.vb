''' <summary>
''' Holds the program-wide state as module-level Friend variables, one per settings group, together
''' with the structure types they hold, such as global options, measurements, style, rule table,
''' print and object appearance. Each variable is a structure held directly in the module, so any
''' code in the assembly can read or write a field in place, for example udtGlobal.SeamAll, and no
''' setup call is needed. Every field starts at its type's default (zero, False or Nothing) until it
''' is set. The module also defines Point2d, which FlipSelected uses for the points of its mirror
''' line.
''' </summary>
Module modStructures

  ''' <summary>
  ''' Structures are value types, so Dim g = udtGlobal makes an independent copy and edits to g
  ''' never reach the shared variable. Writing through udtGlobal.Field changes the shared value for
  ''' every caller.
  ''' </summary>
  Friend udtGlobal As NewGlobalSetting
  Friend udtRuleTable As NewRuleTable
  Friend udtDisplay As NewDisplayRes
  Friend udtSetting As NewSettings
  Friend udtFilePaths As NewFilePath
  Friend udtFormSettings As NewFormSettings
  Friend udtText As NewTextSetting
  Friend Obj As NewObjectSetting
  Friend TempObj As NewTempObjectSetting
  Friend SelFilter As NewSelectionFilter
  Friend objCameo As NewCameoObjectSettings
  Friend udtPrint As NewPrintSettings
  Friend udtModules As NewInstalledModules
  Friend udtStyle As NewStyle
  Friend udtShow As NewShowSetting
  Friend udtPatterns As NewPattern
  Friend udtMeas As Measures
  Friend udtCompany As NewCompanyInfo
  Friend udtSizeRange As NewSizeRange
  Friend udtReminders As NewReminders
  Friend udtLearning As NewLearning
  Friend udtContents As NewContents
  Friend udtVideos As NewVideos
  Friend udtClient As NewClient
  Friend udtOptionalChart As NewOptionalChart
  Friend udtImagePath As NewImagePath
  ''' <summary>
  ''' Both coordinates are Double, so midpoints keep their fractions: the center between 3 and 8 is
  ''' 3 + (8 - 3) / 2 = 5.5, not 5.
  ''' </summary>
  Structure Point2d
    Dim X As Double
    Dim Y As Double
  End Structure

  Public Structure Measures
    ''' <summary>
    ''' ChartName is an array declared without bounds, so it is Nothing until sized. Copying a
    ''' Measures value copies only this reference, and both copies then share one array.
    ''' </summary>
    Dim ChartName As String()
    Dim ChestCir, Cb, BWidth, NeckCir, WaistCir, HipCir, CrotchLength, Height As Double
    Dim BraCupSize As String
    Dim Bicep, ShWrist As Double
    Dim Age As String
    Dim UnderBust, BustRadius, BustDepth, BustPoint As Double
    Dim BraBustPt, BraBustCir, BustCurve, BustMound As Double
    Dim Cf, FWidth, ShLth, FSlope, BSlope As Double
    Dim SeatedFigure As Boolean
    Dim DateEntered As String
    Dim Notes As String
    Dim ChartActive As Boolean
    Dim Units As Integer
    Dim ChartType As Integer
    Dim BodySide As Integer
    Dim Photo1 As String
    Dim Photo2 As String
    Dim Photo3 As String
  End Structure

  Public Structure NewGlobalSetting
    Dim Program As String
    Dim ProgramTitle As String
    Dim ProgramShortName As String
    Dim FileExt As String
    Dim SkinName As String
    Dim ProgramLaunch As Boolean
    Dim LastUpdate As String
    Dim CameoModule As Integer
    Dim HelpModule As String
    Dim AdminPassword As String
    Dim AdminName As String
    Dim LicenseID As Integer
    Dim Password As String
    Dim LicensePW As String
    Dim ComputerID As Integer
    Dim Language As String
    Dim LaunchInstance As Boolean
    Dim BodyType As Integer
    Dim PatternType As Integer
    Dim Upgraded As Boolean
    Dim Name As String
    Dim Email As String
    Dim Telephone As String
    Dim SessionCode As String
    Dim OptionalDataFlag As Boolean
    Dim MeasLabelDefaults As Boolean
    Dim ShowSuperTips As Boolean
    Dim TouchMode As Boolean
    Dim InterfaceStyle As Integer
    Dim OpenExpand As Boolean
    Dim HelpExpand As Boolean
    Dim SaveExpand As Boolean
    Dim OpenPDS As Boolean
    Dim OpenStyleName As String
    Dim OpenPDSFromWelcome As Boolean
    Dim SeamAll As Double
    Dim Offset As Double
    ''' <summary>
    ''' iUnits, dUnits, sUnits and sUnitsAbr are separate fields of different types, and the
    ''' structure does not keep them in step, so code that changes one must set the others itself.
    ''' </summary>
    Dim iUnits As Integer
    Dim dUnits As Double
    Dim sUnits As String
    Dim RoundUnits As Integer
    Dim sUnitsAbr As String

  End Structure

  Public Structure NewCompanyInfo
    Dim Name As String
    Dim Contact As String
    Dim Address1 As String
    Dim Address2 As String
    Dim City As String
    Dim State As String
    Dim ZipCode As String
    Dim Country As String
    Dim Website As String
    Dim Phone As String
    Dim Fax As String
    Dim Email As String
    Dim Logo As String
    Dim Watermark As String
  End Structure

  ''' <summary>
  ''' Every array field here is declared without bounds and stays Nothing until sized with ReDim.
  ''' NumPieces is a separate count, so nothing in the structure makes it match any array's length.
  ''' </summary>
  Public Structure NewPattern
    Dim StyleNum As String
    Dim NumPieces As Integer
    Dim PieceNames() As String
    Dim PieceTypes() As String
    Dim BodySide() As String
    Dim TagsDone As Integer
    Dim RulesDone As Integer
    Dim NumDarts() As Integer
    Dim CenterDart() As Integer
    Dim NeckDart() As Integer
    Dim ShoulderDart() As Integer
    Dim ArmscyeDart() As Integer
    Dim SideDart() As Integer
    Dim AboveWaistDart() As Integer
    Dim BelowWaistDart() As Integer

  End Structure


  Public Structure NewDisplayRes
    Dim Width As Integer
    Dim Height As Integer
  End Structure


  Public Structure NewSettings
    Dim ChestEase As Double
    Dim WaistEase As Double
    Dim HipEase As Double
    Dim CrotchEase As Double
  End Structure


  Public Structure NewFilePath
    Dim ReportCurrPath As String
    Dim CurrPath As String
    Dim LastReportOpenPath As String
    Dim LastReportSavePath As String
    Dim LastCADOpenPath As String
    Dim LastCADSavePath As String
    Dim BackUpPath As String
  End Structure

  Public Structure NewImagePath
    Dim Settings As String
    Dim GuideSheets As String
    Dim ChartPhotos As String
    Dim Tech As String
    Dim Layouts As String
    Dim Temp As String
    Dim Summary As String
    Dim Measurements As String
    Dim Custom As String
    Dim Sketches As String
    Dim Styles As String
    Dim Patterns As String
  End Structure

  Public Structure NewOptionalChart
    ''' <summary>
    ''' Some lengths here are Integer and others Double. When a Double is converted into one of the
    ''' Integer fields, VB rounds half to even, so 12.5 is stored as 12 and 13.5 as 14.
    ''' </summary>
    Dim ShortLength As Integer
    Dim KneeLength As Integer
    Dim FloorLength As Integer
    Dim InseamLength As Integer
    Dim ElbowLength As Double
    Dim WristLength As Double
    Dim KneeDepth As Integer
    Dim UnderBust As Double
    Dim SideseamFloor As Integer
    Dim HighHipCir As Double
    ''' <summary>
    ''' The ten Meas, MeasText and DMeasText fields are numbered members, not arrays, so code cannot
    ''' loop over them by index and must name each one.
    ''' </summary>
    Dim Meas1 As Double
    Dim Meas2 As Double
    Dim Meas3 As Double
    Dim Meas4 As Double
    Dim Meas5 As Double
    Dim Meas6 As Double
    Dim Meas7 As Double
    Dim Meas8 As Double
    Dim Meas9 As Double
    Dim Meas10 As Double
    Dim MeasText1 As String
    Dim MeasText2 As String
    Dim MeasText3 As String
    Dim MeasText4 As String
    Dim MeasText5 As String
    Dim MeasText6 As String
    Dim MeasText7 As String
    Dim MeasText8 As String
    Dim MeasText9 As String
    Dim MeasText10 As String
    Dim DMeasText1 As String
    Dim DMeasText2 As String
    Dim DMeasText3 As String
    Dim DMeasText4 As String
    Dim DMeasText5 As String
    Dim DMeasText6 As String
    Dim DMeasText7 As String
    Dim DMeasText8 As String
    Dim DMeasText9 As String
    Dim DMeasText10 As String
  End Structure


  ''' <summary>
  ''' Each window position is kept twice, as separate X and Y integers and as a Point, and sizes
  ''' likewise as width, height and a Size. These are independent fields, so updating formMainX
  ''' leaves formMainPt unchanged.
  ''' </summary>
  Public Structure NewFormSettings
    Dim WindowState As Integer
    Dim formMainWidth As Integer
    Dim formMainHeight As Integer
    Dim formMainSize As Size
    Dim formMainX As Integer
    Dim formMainY As Integer
    Dim formMainPt As Point
    Dim formDockerX As Integer
    Dim formDockerY As Integer
    Dim formDockerPt As Point
    Dim formHelpWidth As Integer
    Dim formHelpHeight As Integer
    Dim formHelpSize As Size
    Dim formHelpX As Integer
    Dim formHelpY As Integer
    Dim formHelpPt As Point
    Dim formTextX As Integer
    Dim formTextY As Integer
    Dim formTextPt As Point
    Dim formTapeMeasX As Integer
    Dim formTapeMeasY As Integer
    Dim formTapeMeasPt As Point
  End Structure

  ''' <summary>
  ''' SizeCount, iBaseSize and BaseSizeName sit beside the Sizes and Colors arrays with no link
  ''' between them. A count of 5 does not size either array, which stays Nothing until set, and
  ''' Colors entries default to Color.Empty.
  ''' </summary>
  Public Structure NewSizeRange
    Dim SizeRangeName As String
    Dim BaseSizeName As String
    Dim iBaseSize As Integer
    Dim Sizes() As String
    Dim Colors() As Color
    Dim SizeCount As Integer
  End Structure

  ''' <summary>
  ''' Assigning udtRuleTable.Sizes = udtSizeRange.Sizes makes both refer to the same array, so a
  ''' later edit through one shows in the other. SizeCount here is likewise not tied to the array's
  ''' length.
  ''' </summary>
  Public Structure NewRuleTable
    Dim TableName As String
    Dim GradeMethod As Integer
    Dim SizeRangeName As String
    Dim BaseChartName As String
    Dim BaseSizeName As String
    Dim SizeCount As Integer
    Dim Sizes() As String
    Dim iBaseSize As Integer
    Dim GradeUnits As Integer
    Dim DartTypes() As Boolean
    Dim TableType As String
    Dim Notes As String
  End Structure


  ''' <summary>
  ''' Each flag reads False until it is set.
  ''' </summary>
  Public Structure NewInstalledModules
    Dim PDS As Boolean
    Dim MTF As Boolean
    Dim GRD As Boolean
    Dim VELROVEX As Boolean
    Dim CYVERA As Boolean
    Dim VELSANIA As Boolean
    Dim BLB As Boolean
    Dim FENTEVEX As Boolean
  End Structure

  Public Structure NewStyle
    Dim StyleNum As String
    Dim StyleName As String
    Dim ClientName As String
    Dim StyleType As Integer
    Dim Season As String
    Dim sGarmentType As String
    Dim iGarmentType As Integer
    Dim SizeRange As String
    Dim Description As String
    Dim DateCreated As String
    Dim StyleActive As Boolean
    ''' <summary>
    ''' GradeMethod is an Integer, while CGRGradeMethod and MGRGradeMethod are separate Booleans,
    ''' and nothing here keeps them consistent.
    ''' </summary>
    Dim GradeMethod As Integer
    Dim CGRGradeMethod As Boolean
    Dim MGRGradeMethod As Boolean
    Dim CGRGradingDone As Boolean
    Dim MGRGradingDone As Boolean
    Dim CGRTableName As String
    Dim MGRTableName As String
    Dim MTFDone As Boolean
    Dim LayoutSaved As Boolean
    Dim PatternSheet As Boolean
    Dim SpecSheet As Boolean
    Dim SewingSpecSheet As Boolean
    Dim CostSheet As Boolean
    Dim Sketch As String
    Dim TechDrawing As String
    Dim ColorPalette As String
    Dim Upgraded As Boolean

  End Structure

  Public Structure NewClient
    Dim DateEntered As String
    Dim CompanyName As String
    Dim FirstName As String
    Dim LastName As String
    Dim Title As String
    Dim Address1 As String
    Dim Address2 As String
    Dim City As String
    Dim Zip As String
    Dim State As String
    Dim Country As String
    Dim Telephone As String
    Dim Fax As String
    Dim Email As String
    Dim URL As String
    Dim Notes As String
    Dim Photo As String
    Dim ChartActive As Boolean
  End Structure

  Public Structure NewShowSetting
    Dim ShowMaterialType As String
    Dim ShowMaterialGroup As String
    Dim ShowView As Integer
    Dim ShowBodyType As Integer
    Dim ShowSeason As String
    Dim ShowGarmentType As String
    Dim ShowAllFiles As Boolean
    Dim ShowAllVendors As Boolean
    Dim ShowPatternSheets As Boolean
    Dim ShowNoPatternSheets As Boolean
    Dim ShowSpecSheets As Boolean
    Dim ShowNoSpecSheets As Boolean
    Dim StylesExpand As Boolean
    ''' <summary>
    ''' ShowTo and ShowFrom hold the default Date value, the earliest representable date, until they
    ''' are assigned. Any range check made before that compares against this minimum.
    ''' </summary>
    Dim ShowTo As Date
    Dim ShowFrom As Date
  End Structure

  ''' <summary>
  ''' Fields come in groups sharing a two-letter prefix, each with a width and a Color and most with
  ''' a line style. The NE, DH and SY groups have no Style field, and colors stay Color.Empty until
  ''' assigned.
  ''' </summary>
  Public Structure NewCameoObjectSettings
    Dim CEStyle As Integer
    Dim CEWidth As Integer
    Dim CEColor As Color
    Dim SEStyle As Integer
    Dim SEWidth As Integer
    Dim SEColor As Color
    Dim COStyle As Integer
    Dim COWidth As Integer
    Dim COColor As Color
    Dim IEStyle As Integer
    Dim IEWidth As Integer
    Dim IEColor As Color
    Dim GEStyle As Integer
    Dim GEWidth As Integer
    Dim GEColor As Color
    Dim GRStyle As Integer
    Dim GRWidth As Integer
    Dim GRColor As Color
    Dim STStyle As Integer
    Dim STWidth As Integer
    Dim STColor As Color
    Dim PLStyle As Integer
    Dim PLWidth As Integer
    Dim PLColor As Color
    Dim DEWidth As Integer
    Dim DEStyle As Integer
    Dim DEColor As Color
    Dim FLWidth As Integer
    Dim FLStyle As Integer
    Dim FLColor As Color
    Dim MLWidth As Integer
    Dim MLStyle As Integer
    Dim MLColor As Color
    Dim NEWidth As Integer
    Dim NEColor As Color
    Dim DHWidth As Integer
    Dim DHColor As Color
    Dim SYWidth As Integer
    Dim SYColor As Color

  End Structure


  ''' <summary>
  ''' NewSelectionFilter, NewObjectSetting and NewTempObjectSetting share the Layer, Color, Style,
  ''' Width and Type fields, and the filter adds Kind. They are distinct types, so one cannot be
  ''' assigned to another and values must be copied field by field.
  ''' </summary>
  Public Structure NewSelectionFilter
    Dim Kind As Integer
    Dim Layer As Integer
    Dim Color As Color
    Dim Style As Integer
    Dim Width As Integer
    Dim Type As Integer
  End Structure


  Public Structure NewObjectSetting
    Dim Layer As Integer
    Dim Color As Color
    Dim Style As Integer
    Dim Width As Integer
    Dim Type As Integer
  End Structure


  Public Structure NewTempObjectSetting
    Dim Layer As Integer
    Dim Color As Color
    Dim Style As Integer
    Dim Width As Integer
    Dim Type As Integer
  End Structure

  Public Structure NewTextSetting
    Dim TextHeight As Double
    Dim TextAngle As Double
    Dim FontName As String
    Dim Justify As Short
    Dim TextColor As Color
    Dim DimTextHeight As Double
    Dim PrintText As Boolean
  End Structure


  Public Structure NewReminders
    Dim SaveFiles As Boolean
    Dim ReviewSummary As Boolean
    Dim PrintNoSeams As Boolean
    Dim ReviewGuideSheet As Boolean
    Dim SetDefaults As Boolean
    Dim AddNotes As Boolean
    Dim PrintMarks As Boolean
    Dim CheckUpdate As Boolean
    Dim PrintPDF As Boolean
    Dim SetPrefs As Boolean
    Dim TakeMeas As Boolean
    ''' <summary>
    ''' The five reminder slots are separate numbered RemOn, RemShow and RemText fields rather than
    ''' arrays, so code reaches slot 3 by naming RemOn3, RemShow3 and RemText3 individually.
    ''' </summary>
    Dim RemOn1 As Boolean
    Dim RemOn2 As Boolean
    Dim RemOn3 As Boolean
    Dim RemOn4 As Boolean
    Dim RemOn5 As Boolean
    Dim RemShow1 As Integer
    Dim RemShow2 As Integer
    Dim RemShow3 As Integer
    Dim RemShow4 As Integer
    Dim RemShow5 As Integer
    Dim RemText1 As String
    Dim RemText2 As String
    Dim RemText3 As String
    Dim RemText4 As String
    Dim RemText5 As String
    Dim Reminder As Integer
  End Structure


  ''' <summary>
  ''' NewLearning, NewVideos and NewContents hold similar Boolean flag sets, but their members
  ''' differ. Only NewLearning has Printing, while the other two have Print and Meas instead, and
  ''' NewContents lacks Projects, so the three are not interchangeable.
  ''' </summary>
  Public Structure NewLearning
    Dim All As Boolean
    Dim PDS As Boolean
    Dim MTF As Boolean
    Dim GRD As Boolean
    Dim LYT As Boolean
    Dim LFL As Boolean
    Dim SysMgr As Boolean
    Dim StyleMgr As Boolean
    Dim Specs As Boolean
    Dim Libraries As Boolean
    Dim Projects As Boolean
    Dim Printing As Boolean
  End Structure

  Public Structure NewVideos
    Dim All As Boolean
    Dim SysMgr As Boolean
    Dim StyleMgr As Boolean
    Dim PDS As Boolean
    Dim GRD As Boolean
    Dim MTF As Boolean
    Dim LYT As Boolean
    Dim LFL As Boolean
    Dim Libraries As Boolean
    Dim Specs As Boolean
    Dim Meas As Boolean
    Dim Print As Boolean
    Dim Projects As Boolean
  End Structure

  Public Structure NewContents
    Dim All As Boolean
    Dim SysMgr As Boolean
    Dim StyleMgr As Boolean
    Dim PDS As Boolean
    Dim GRD As Boolean
    Dim MTF As Boolean
    Dim LYT As Boolean
    Dim LFL As Boolean
    Dim Libraries As Boolean
    Dim Specs As Boolean
    Dim Meas As Boolean
    Dim Print As Boolean
  End Structure

  Public Structure NewPrintSettings
    Dim PrintScale As Integer
    Dim AllToBlack As Boolean
    Dim LineWidth As Integer
    Dim PrintScaleOn As Boolean
    Dim TileSelectOn As Boolean
    Dim PieceSelectOn As Boolean
    ''' <summary>
    ''' PrintMarkStyle is a Short, so assigning a value outside -32768 to 32767 raises an overflow.
    ''' </summary>
    Dim PrintMarkStyle As Short
    Dim PrintSetup As Boolean
    Dim PrintMarks As Boolean
  End Structure

End Module
