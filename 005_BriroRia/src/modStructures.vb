''' <summary>
''' Holds the program's shared state as module-level variables, each typed by a Structure declared
''' in this module, so any form or routine can read or write measurements, style choices, settings
''' and line colors without passing them around. Module members are shared and reachable by name
''' across the project, so a name such as udtStyle or udtMeas always refers to the one global
''' instance. Every structure is a value type: assigning one to a local or passing it ByVal makes a
''' copy, and a change reaches the global only when written back to the module field itself. Several
''' structures run in parallel under matching field names, such as NewStyle with Integer choices,
''' NewStyleText with String labels and NewStyleCount with Boolean flags. No code runs here; every
''' field starts at its type default, so Strings are Nothing, numbers zero and Booleans False until
''' something assigns them.
''' </summary>
Module modStructures
    ''' <summary>
    ''' As New on a Structure with no parameterized constructor gives the same all-default value as
    ''' a plain declaration, so udtMeas starts with every measurement at 0 and every String as
    ''' Nothing until a chart is loaded into it.
    ''' </summary>
    Public udtMeas As New Measures

    ''' <summary>
    ''' These sixteen Color fields are independent of the colors held in objCameo; Color is a value
    ''' type, so setting objCameo.SEColor, for example, leaves colSewLines unchanged, and each field
    ''' keeps the default Color value until it is assigned.
    ''' </summary>
    Public colBoundary As Color
    Public colSewLines As Color
    Public colInternalLine As Color
    Public colInternalCutOut As Color
    Public colDartLeg As Color
    Public colGrainline As Color
    Public colBiasGrainline As Color
    Public colMirrorLine As Color
    Public colGradeLine As Color
    Public colNotches As Color
    Public colSymbols As Color
    Public colDrillHole As Color
    Public colStripeLine As Color
    Public colPlaidLine As Color
    Public colText As Color
    Public GridColor As Color

    ''' <summary>
    ''' A second, separate Measures instance; assigning udtBaseMeas = udtMeas copies every field in
    ''' one step, and later edits to either one leave the other as it was.
    ''' </summary>
    Public udtBaseMeas As New Measures          'Base measurements of a specific chart
    ''' <summary>
    ''' Declared without New, like the globals that follow; for a Structure this changes nothing,
    ''' since the instance exists with default values from the start and needs no setup call before
    ''' its fields are read or written.
    ''' </summary>
    Public udtGlobal As NewGlobalSetting
    Public udtFilePaths As NewFilePath
    Public udtFormSettings As NewFormSettings
    Public udtClient As NewClient
    Public udtPrint As NewPrintSettings
    ''' <summary>
    ''' udtSetting holds numeric dimensions and udtStyle holds option choices; they are separate
    ''' globals and nothing in their types links one to the other, so each must be assigned on its
    ''' own.
    ''' </summary>
    Public udtSetting As NewStyleSetting
    Public udtStyle As NewStyle             'Old Style Setting
    Public udtStyleText As NewStyleText
    Public udtText As NewTextSetting
    Public udtNotes As NewNotes
    Public udtReminders As NewReminders
    Public udtDisplay As NewDisplayRes
    Public udtImagePath As NewImagePath

    Public udtOptionalChart As NewOptionalChart

    Public udtLayout As newLayoutDetails '* layouts which can be printed array size of the maximum number of layouts in a style
    ''' <summary>
    ''' A single NewObjectSetting value; copying Obj into a local and editing the copy does not
    ''' change Obj, because the structure is copied on assignment.
    ''' </summary>
    Public Obj As NewObjectSetting
    Public udtAccess As NewAccessorySetting
    Public udtLength As NewLength
    Public udtCount As NewStyleCount
    Public udtSumDetails As NewSummaryDetail

    Public udtShowOptions As NewShowStyleOptions

    Public udtShow As NewShowSettings

    Public udtModules As NewInstalledModules

    Public udtCompany As NewCompanyInfo
    Public udtLearning As NewLearning
    Public udtContents As NewContents
    Public udtVideos As NewVideos

    ''' <summary>
    ''' The only global without the udt or col prefix besides Obj and Calc; like the others it is
    ''' one shared value-type instance.
    ''' </summary>
    Public objCameo As NewCameoObjectSettings

    ''' <summary>
    ''' Many flags here share a name with a field in NewStyle or NewStyleText, but the types differ:
    ''' NumFTorsoDarts, NumBTorsoDarts, NumFWaistDarts and NumBWaistDarts are Booleans here while
    ''' NewStyle holds them as Integer counts.
    ''' </summary>
    Structure NewStyleCount

        'Version 7.5 2022
        Public StyleName As String
        ''' <summary>
        ''' Apart from StyleName and GarmentType, every field in this structure is a Boolean, so it
        ''' records whether an option is set rather than which choice was made.
        ''' </summary>
        Public GarmentType As Integer
        'Base Block
        Public UStyle As Boolean
        Public LStyle As Boolean
        Public ULength As Boolean
        Public LWaist As Boolean
        Public FNeck As Boolean
        Public BNeck As Boolean
        Public UClosure As Boolean
        Public LClosure As Boolean
        Public BClosure As Boolean
        Public UYoke As Boolean
        Public NumFTorsoDarts As Boolean
        Public NumBTorsoDarts As Boolean
        Public NumFWaistDarts As Boolean
        Public NumBWaistDarts As Boolean
        Public FDarts As Boolean
        Public BDarts As Boolean
        Public LDarts As Boolean
        Public FWaistStyle As Boolean
        Public BWaistStyle As Boolean
        'Collar & Sleeves
        Public CollarStyle As Boolean
        Public CollarStyleline As Boolean
        Public CollarShawlType As Boolean
        Public CollarLapelStyle As Boolean
        Public CollarRollType As Boolean
        Public CollarBand As Boolean
        Public SleeveStyle As Boolean
        Public SleeveSeam As Boolean
        Public SleeveHemShape As Boolean
        Public SleevePlacket As Boolean
        Public SleeveCuff As Boolean
        Public SleeveGodetStyle As Boolean
        Public SleevePleat As Boolean
        Public SleeveDetachable As Boolean
        Public SleeveGusset As Boolean
        Public SleeveRaglanStyle As Boolean

        'Base block lengths
        Public SkirtLenOption As Boolean
        Public SheathLenOption As Boolean
        Public PantLenOption As Boolean
        Public SleeveLenOption As Boolean

        Public DartStyle As Boolean
        Public CbBackStyle As Boolean
        Public InsetPleats As Boolean
        Public LPocket As Boolean
        Public HemlineTreatment As Boolean
        Public HemlineSweep As Boolean
        Public HemShape As Boolean

        Public PantLegStyle As Boolean
        Public PantsHemline As Boolean
        Public CrotchCut As Boolean
        Public WildCut As Boolean
        Public SkortPanel As Boolean
        Public TrainStyle As Boolean

        'Obsolete
        Public FWaistDartStyle As Boolean
        Public BWaistDartStyle As Boolean
        Public LeotardLegStyle As Boolean
        Public Silhouette As Boolean
        Public ShoulderPlacket As Boolean
        Public Linings As Boolean
        Public KimonoStyle As Boolean
        Public WaistFit As Boolean

        'Bra Components

        Public BraAccessibility As Boolean
        Public BraCupCut As Boolean
        Public NumCupSeams As Boolean
        Public BraLowerBand As Boolean
        Public BraClosure As Boolean
        Public BraCupShape As Boolean
        Public UCupStyle As Boolean
        Public BraBackStyle As Boolean
        Public PantyStyle As Boolean
        Public LeotardStyle As Boolean
        Public CrotchPanel As Boolean

        'Obsolete
        Public Pleats As Boolean
        Public Yoke As Boolean
        Public PanelStyle As Boolean
        Public BodiceStyle As Boolean
        Public BraUpperCupStyle As Boolean
        Public BraNumCupSeams As Boolean
        Public BraCupSeamline As Boolean
        Public BraStrapStyle As Boolean
        Public BraStyleline As Boolean
        Public BraCorsetTabs As Boolean
    End Structure

    ''' <summary>
    ''' One Boolean per adjustable value, most named after a numeric field in NewStyleSetting; the
    ''' names are not always identical, such as FLDartLength here against LFDartLength there and
    ''' BShoulderDartLen against BShoulderDartLength, so pair them by meaning rather than by text
    ''' search.
    ''' </summary>
    Structure NewSummaryDetail

        Public UClosure As Boolean
        Public BClosure As Boolean
        Public HemSweep As Boolean
        Public CorsetTabs As Boolean
        Public FNeckline As Boolean
        Public NeckFinish As Boolean
        Public Collar As Boolean
        Public Sleeve As Boolean
        Public SleeveSeam As Boolean
        Public SleeveCuff As Boolean
        Public LacingAdj As Boolean
        Public ArmShape As Boolean
        Public NeckShape As Boolean
        ''' <summary>
        ''' NumFWaistDarts and NumBWaistDarts are Booleans here, while the same names in NewStyle
        ''' are Integer counts.
        ''' </summary>
        Public NumFWaistDarts As Boolean
        Public NumBWaistDarts As Boolean
        Public Waistline As Boolean
        Public Seams As Boolean
        Public Facings As Boolean
        Public HemWidth As Boolean
        Public ChestEase As Boolean
        Public WaistEase As Boolean
        Public HipEase As Boolean
        Public CrotchEase As Boolean
        Public FNeckDepth As Boolean
        Public BNeckDepth As Boolean
        Public NeckWidth As Boolean
        Public NeckPoint As Boolean
        Public NeckSplit As Boolean
        Public CollarWidth As Boolean
        Public CollarBandWidth As Boolean
        Public CollarBandHeight As Boolean
        Public CollarSpread As Boolean
        Public CollarPoint As Boolean
        Public NotchDepth As Boolean
        Public NotchAngle As Boolean
        Public NotchWidth As Boolean
        Public PeakDepth As Boolean
        Public LapelWidth As Boolean
        Public LapelAngle As Boolean
        Public NotchPoint As Boolean
        Public ShoulderHeight As Boolean
        Public ShoulderLength As Boolean
        Public ShoulderPoint As Boolean
        Public SideArmPoint As Boolean
        Public SideWaistPoint As Boolean
        Public SideHipPoint As Boolean
        Public Armhole As Boolean
        Public RaiseWaistline As Boolean
        Public Button As Boolean
        Public Waistband As Boolean
        Public BodiceGathers As Boolean
        Public SkirtGathers As Boolean
        Public BodiceLength As Boolean
        Public CfLength As Boolean
        Public SkirtLength As Boolean
        Public PantLength As Boolean
        Public LowWaist As Boolean
        Public HipDepth As Boolean
        Public Flare As Boolean
        Public FlareDepth As Boolean
        Public WaistbandWidth As Boolean
        Public PleatWidth As Boolean
        Public NumPleats As Boolean
        Public KickPleatHeight As Boolean
        Public BeltWidth As Boolean
        Public HipShape As Boolean
        Public ButtonWidth As Boolean
        Public Blousing As Boolean
        Public RaiseWaist As Boolean
        Public TummyAdj As Boolean
        Public TorsoCir As Boolean
        Public CasingWidth As Boolean
        Public FootLength As Boolean
        Public CfWaistDepth As Boolean
        Public CbWaistDepth As Boolean
        Public CfExtension As Boolean
        Public CbExtension As Boolean
        Public StrapWidth As Boolean
        Public RuffleLength As Boolean
        Public RuffleWidth As Boolean
        Public RuffleGathers As Boolean
        Public GodetHeight As Boolean
        Public GodetWidth As Boolean
        Public FrontHemDepth As Boolean
        Public BackHemDepth As Boolean
        Public TrainLength As Boolean

        ''' <summary>
        ''' DartOverride through DartPtHorz line up with the dart fields of NewStyleSetting, where
        ''' every matching value is a Double.
        ''' </summary>
        Public DartOverride As Boolean
        Public BustCupAdj As Boolean
        Public FLDartLength As Boolean
        Public FUDartLength As Boolean
        Public BUDartLength As Boolean
        Public BLDartLength As Boolean
        Public FDartPosition As Boolean
        Public BDartPosition As Boolean
        Public FTorsoDartPosition As Boolean
        Public BTorsoDartPosition As Boolean
        Public BShoulderDartLen As Boolean
        Public ShoulderDartPos As Boolean
        Public DartWidth As Boolean
        Public SideDartPos As Boolean
        Public DartPtVert As Boolean
        Public DartPtHorz As Boolean
        Public CfDrop As Boolean
        Public CbDrop As Boolean
        Public SsDrop As Boolean
        Public SsMove As Boolean
        Public SleeveHemCir As Boolean
        Public SleeveHemAll As Boolean
        Public SleeveLength As Boolean
        Public SleeveCuffWidth As Boolean
        Public SleeveCuffLength As Boolean
        Public SleeveCapHeight As Boolean
        Public SleeveGathers As Boolean
        Public SleeveFlare As Boolean
        Public SleeveElbowCir As Boolean
        Public SleeveElbowDepth As Boolean
        Public SleevePleatWidth As Boolean

        Public FYokeDepth As Boolean
        Public BYokeDepth As Boolean
        Public YokeGathers As Boolean
        Public LYokeDepth As Boolean

        ''' <summary>
        ''' PantHemCir is a Boolean flag here, while its value in NewStyleSetting is an Integer
        ''' rather than a Double.
        ''' </summary>
        Public CrotchWidth As Boolean
        Public FCrotchExt As Boolean
        Public BCrotchExt As Boolean
        Public PantCuffWidth As Boolean
        Public PantHemCir As Boolean
        Public KneeCir As Boolean
        Public PantPanelWidth As Boolean
        Public PantFlare As Boolean
        Public KneeDepth As Boolean
        Public PantHemMove As Boolean

    End Structure

    ''' <summary>
    ''' Seven independent Boolean switches; all start False, and none is tied to another.
    ''' </summary>
    Structure NewShowSettings
        Public ShowUpdate As Boolean
        Public ShowHelp As Boolean
        Public ShowAllClients As Boolean
        Public ShowMovies As Boolean
        Public ShowAllCharts As Boolean
        Public ShowAllStyles As Boolean
        Public StyleExpand As Boolean
    End Structure

    ''' <summary>
    ''' Shares several names with NewStyleCount, such as ULength, WaistFit, FDarts, BDarts and the
    ''' length options, and adds TopLenOption and PantLegCut, which that structure does not have.
    ''' </summary>
    Structure NewShowStyleOptions
        Public ULength As Boolean
        Public WaistFit As Boolean
        Public FDarts As Boolean
        Public BDarts As Boolean
        Public FTorsoDarts As Boolean
        Public BTorsoDarts As Boolean
        Public FWaistDarts As Boolean
        Public BWaistDarts As Boolean
        Public PantLegCut As Boolean
        Public TopLenOption As Boolean
        Public PantLenOption As Boolean
        Public SleeveLenOption As Boolean
        Public SheathLenOption As Boolean
        Public SkirtLenOption As Boolean
    End Structure

    ''' <summary>
    ''' Dim inside a Structure declares a Public field, exactly like the Public keyword used in
    ''' NewStyleCount; TextHeight, TextAngle and DimTextHeight are Doubles while Justify is a Short.
    ''' </summary>
    Structure NewTextSetting
        Dim TextHeight As Double
        Dim Justify As Short
        Dim TextAngle As Double
        Dim FontName As String
        Dim TextColor As Color
        Dim DimTextHeight As Double
        Dim PrintText As Boolean
    End Structure

    'Used to save the last Global Settings only
    Structure NewGlobalSetting
        ''' <summary>
        ''' Nothing in the type separates the fields that are written to file from the session-only
        ''' ones; only the comments beside the fields mark which is which, so a new field needs the
        ''' same kind of note.
        ''' </summary>
        Dim Program As String
        Dim ProgramTitle As String
        Dim ProgramShortName As String 'Used for error logging
        Dim FileExt As String
        Dim SkinName As String
        Dim ProgramLaunch As Boolean  'shows if the program has already been launched on this computer
        Dim LastUpdate As String

        Dim CameoModule As Integer

        '*** this is used in the CAMEO Help program to help set the correct PDF
        Dim HelpModule As String

        Dim ProgramFlag As Integer '1 = Business only; 2 = Education only; 3 = Multi-License
        Dim ProgramExt As String 'Extension name of the program that is read from the .txt file.

        Dim AdminPassword As String
        Dim AdminName As String
        Dim LicenseID As Integer

        'This is only used when opening CAMEO from the Intro Screen - DO NOT SAVE
        Dim Password As String
        Dim LicensePW As String
        Dim ComputerID As Integer

        Dim Language As String
        Dim LaunchInstance As Boolean
        'For the Optional Charts Button on the Charts form
        Dim BodyType As Integer
        '0 = Food
        '1 = Male
        '2 = Child
        '3 = Miss
        '4 = Women's (already in the Base Chart settings)

        Dim PatternType As Integer 'Pattern type set when in the optional chart
        '0 = Pattern
        '1 = Size Specs
        '2 = Tech Sketch
        '3 = Freehand

        Dim Upgraded As Boolean 'To determine if the program has been upgraded from an older version

        'Registered Owner (Private values not saved in this xml file)
        Dim Name As String
        Dim Email As String
        Dim Telephone As String
        Dim SessionCode As String 'Used for a temp session code for online training workshops

        Dim OptionalDataFlag As Boolean
        Dim MeasLabelDefaults As Boolean
        Dim ShowSuperTips As Boolean
        Dim TouchMode As Boolean
        Dim InterfaceStyle As Integer   '0=Basic, 1=Clothing Tech/Designer, 2=All Design Professional
        Dim ShowSloper As Boolean 'Used to automatically show the slope when shoulder is active in Style Mgr
        Dim PrintSquare As Boolean 'Used to automatically open the print square when printing when Std Print

        'Style Manager Variables
        Dim LastSavedGarmentType As Integer
        Dim OpenExpand As Boolean
        Dim HelpExpand As Boolean
        Dim SaveExpand As Boolean
        Dim OpenPDS As Boolean

        Dim OpenStyleName As String

        ' ********** UNITS HANDLING ******************
        Dim iUnits As Integer         'o = Inches; 1 = Centimeters
        ''' <summary>
        ''' 2.54 is the number of centimeters in one inch, which is why it pairs with inches in the
        ''' note on this line.
        ''' </summary>
        Dim dUnits As Double          '2.54 (inches) / 1 (cm)
        Dim sUnits As String          '"Metrics" / "Inches"
        Dim RoundUnits As Integer     'Number of decimal places to round units to 1/16" - "0.00" / mm-"0"
        Dim sUnitsAbr As String       '" or blank / cm or mm
        Dim sYdUnits As String        'Yard(s) / Meter(s)

    End Structure

    ''' <summary>
    ''' Each path starts as Nothing; passing Nothing to System.IO.Path.Combine throws
    ''' ArgumentNullException, so a path has to be assigned before it is combined with a file name.
    ''' </summary>
    Structure NewImagePath
        Dim Settings As String 'Path to the Image Settings file
        Dim Measurements As String 'Path to the Measurement (Body) Images
        Dim ChartPhotos As String 'Path to the Photos (single photo) used for the Charts and Client photos
        Dim Temp As String
    End Structure

#Region "Chart Variables"

    ''' <summary>
    ''' Holds one measurement chart: body sizes as Doubles, chart identity, notes and dates as
    ''' Strings, and three photo path slots; BraCupSize and Age are Strings, so they stay as entered
    ''' text and need conversion before any arithmetic.
    ''' </summary>
    Structure Measures
        Dim ChestCir As Double
        Dim BWidth As Double
        Dim NeckCir As Double
        Dim WaistCir As Double
        Dim HipCir As Double
        Dim CrotchLength As Double
        Dim Height As Double

        Dim Weight As Double
        Dim BraCupSize As String
        Dim Cf As Double
        Dim FWidth As Double
        Dim FSlope As Double

        Dim ShLth As Double
        Dim Cb As Double
        Dim BSlope As Double
        Dim Bicep As Double
        Dim ShWrist As Double
        Dim BustDepth As Double
        Dim BustPoint As Double
        Dim UnderBust As Double

        Dim BustRadius As Double
        Dim BraBustPt As Double
        Dim BraBustCir As Double
        ''' <summary>
        ''' Under the reciprocal relation in the note on this line, a BustRadius of 4 matches a
        ''' BustCurve of 0.25; a radius of 0 gives 1 / 0, which for a Double is PositiveInfinity
        ''' rather than an error.
        ''' </summary>
        Dim BustCurve As Double ', as a mathematical function this variable is really the inverse of radius. Consider changing it to Radius == 1/BustCurve, the name and the variable match up  so  Bust Radius <-> Bust Curve == 1/BustRadius.
        Dim BustMound As Double

        ''' <summary>
        ''' ChartName stands beside three separate name fields for the women's, men's and children's
        ''' charts; each is set on its own.
        ''' </summary>
        Dim ChartName As String
        Dim WomensChartName As String
        Dim MensChartName As String
        Dim ChildsChartName As String
        Dim ChartType As Integer
        Dim Age As String
        Dim Gender As Integer
        ''' <summary>
        ''' Dates are held as Strings here, in NewClient and in NewStyle, so sorting or comparing
        ''' them as text orders them by characters, not by calendar date, unless they are parsed
        ''' first.
        ''' </summary>
        Dim DateEntered As String
        Dim Notes As String
        Dim ChartActive As Boolean
        Dim Units As Integer
        Dim BodySide As Integer       'Used to sketch the Front or Back of a Body Figure
        Dim Program As String
        Dim SeatedFigure As Boolean

        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
    End Structure

    'Used to determine if the Bust measurements can be saved based on Person's gender
    Structure MeasCalculations
        ''' <summary>
        ''' Each of these seven flags has a same-named Double in Measures, so Calc.BustDepth can be
        ''' read beside udtMeas.BustDepth.
        ''' </summary>
        Dim BustDepth As Boolean
        Dim BustPoint As Boolean
        Dim BraBustPt As Boolean
        Dim BraBustCir As Boolean
        Dim BustMound As Boolean
        Dim BustCurve As Boolean
        Dim BustRadius As Boolean
    End Structure
    ''' <summary>
    ''' As New on a Structure gives all flags False, so every bust flag reads False until something
    ''' sets it.
    ''' </summary>
    Public Calc As New MeasCalculations


    'Learning Contents
    Structure NewLearning
        ''' <summary>
        ''' NewLearning, NewContents and NewVideos each start with an All flag followed by per-area
        ''' flags, but the areas differ: only NewLearning has Printing and lacks Meas, the other two
        ''' use Print and Meas, and Projects appears in NewLearning and NewVideos only.
        ''' </summary>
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

    Structure NewContents
        ''' <summary>
        ''' Has the same areas as NewVideos except Projects; its field order differs from
        ''' NewLearning, which matters only to code that depends on declaration order, such as
        ''' reflection.
        ''' </summary>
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

    Structure NewVideos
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


    ''' <summary>
    ''' Contact details are all Strings, including Zip and Telephone, so leading zeros, spaces and
    ''' punctuation are kept exactly as typed.
    ''' </summary>
    Structure NewClient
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
        ''' <summary>
        ''' A separate field from the ChartActive Boolean in Measures; setting one does not update
        ''' the other.
        ''' </summary>
        Dim ChartActive As Boolean
    End Structure

    ''' <summary>
    ''' All fourteen fields are Strings, so Logo and Watermark carry text rather than loaded images;
    ''' ZipCode here corresponds to Zip in NewClient.
    ''' </summary>
    Structure NewCompanyInfo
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

    'Used for Printing - Notes & Reminders
    Structure NewNotes
        'Measurements
        Dim Note1 As String
        ''' <summary>
        ''' Note1 to Note10, DNote1 to DNote10 and NoteText1 to NoteText10 form three parallel sets
        ''' of ten; a Structure field cannot be picked by a loop index, so code that reaches the nth
        ''' slot has to name each field, for example in a Select Case on the number.
        ''' </summary>
        Dim Note2 As String
        Dim Note3 As String
        Dim Note4 As String
        Dim Note5 As String
        Dim Note6 As String
        Dim Note7 As String
        Dim Note8 As String
        Dim Note9 As String
        Dim Note10 As String
        Dim DNote1 As String
        Dim DNote2 As String
        Dim DNote3 As String
        Dim DNote4 As String
        Dim DNote5 As String
        Dim DNote6 As String
        Dim DNote7 As String
        Dim DNote8 As String
        Dim DNote9 As String
        Dim DNote10 As String

        Dim NoteText1 As String
        Dim NoteText2 As String
        Dim NoteText3 As String
        Dim NoteText4 As String
        Dim NoteText5 As String
        Dim NoteText6 As String
        Dim NoteText7 As String
        Dim NoteText8 As String
        Dim NoteText9 As String
        Dim NoteText10 As String

        Dim GeneralNotes As String
        Dim CustomNotes As Boolean
    End Structure

    Structure NewReminders
        ''' <summary>
        ''' These eleven named Booleans are individual reminder flags, independent of the numbered
        ''' slots below.
        ''' </summary>
        Dim SaveFiles As Boolean
        Dim ReviewSummary As Boolean
        Dim PrintNoSeams As Boolean
        Dim ReviewGuideSheet As Boolean
        Dim AddNotes As Boolean
        Dim PrintMarks As Boolean
        Dim CheckUpdate As Boolean
        Dim PrintPDF As Boolean
        Dim SetFitDefaults As Boolean
        Dim TakeMeas As Boolean
        Dim NewCollections As Boolean

        ''' <summary>
        ''' RemOn, RemShow and RemText form five numbered slots, where the same digit ties a Boolean
        ''' switch, an Integer value and a text together, such as RemOn3, RemShow3 and RemText3.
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



    Structure NewDisplayRes
        ''' <summary>
        ''' Both start at 0; in Visual Basic the / operator on Integers returns a Double, so Width /
        ''' Height with both still 0 yields NaN rather than raising an error.
        ''' </summary>
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    Structure NewFilePath
        ''' <summary>
        ''' Every path starts as Nothing, and the current paths and the last open and save paths are
        ''' separate fields, so updating one leaves the others as they were.
        ''' </summary>
        Dim ReportCurrPath As String 'Last Report Opened Path
        Dim CurrPath As String 'Last CAM or CAMEO file opened path

        Dim LastReportOpenPath As String
        Dim LastReportSavePath As String
        Dim LastCADOpenPath As String
        Dim LastCADSavePath As String


        Dim BackUpPath As String


    End Structure


    'Saves each forms current size and settings.

    Structure NewFormSettings
        Dim WindowState As Integer

        ''' <summary>
        ''' Each sized form keeps Width and Height Integers plus a Size, and X and Y Integers plus a
        ''' Point; Size and Point are value types, so these fields never update each other and must
        ''' be written together, for example formMainPt = New Point(formMainX, formMainY).
        ''' </summary>
        Dim formMainWidth As Integer
        Dim formMainHeight As Integer
        Dim formMainSize As Size
        Dim formMainX As Integer
        Dim formMainY As Integer
        Dim formMainPt As Point

        ''' <summary>
        ''' The docker, text and tape-measure forms store only a position: X, Y and a Point, with no
        ''' width, height or Size.
        ''' </summary>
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
    ''' Holds the numeric values behind a style: ease, lengths, collar, sleeve, dart, neckline,
    ''' crotch, pant, skirt, pocket and bra dimensions, and stretch settings; most are Doubles, but
    ''' several lengths and widths are Integers and cannot hold fractions.
    ''' </summary>
    Structure NewStyleSetting
#Region "Base Block Calculations"

        'Base Block Measurements
        Dim SeamAll As Double
        Dim FacingWidth As Double
        Dim HemWidth As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim FinLength As Integer '= 12 for 1/8 "
        Dim SheathFinLength As Integer
        Dim PantsFinLength As Integer
        Dim SkirtFinLength As Integer
        Dim ShirtFinLength As Integer
        Dim ShoulderHeight As Double
        Dim ShoulderLength As Double
        Dim ShoulderPoint As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        Dim FYokeDepth As Double
        Dim BYokeDepth As Double
        Dim YokeGathers As Double
        Dim LYokeDepth As Double

        'Collar & Lapels
        Dim CollarBandWidth As Double
        Dim CollarBandHeight As Double
        Dim CollarSpread As Double '** formerly CollarStandHeight
        Dim CollarPoint As Double
        Dim CollarWidth As Double
        Dim NotchDepth As Double
        Dim NotchAngle As Double
        Dim NotchWidth As Double
        Dim PeakDepth As Double
        Dim LapelWidth As Double
        Dim LapelAngle As Double
        Dim NotchPoint As Double

        'Sleeves
        Dim Armdrop As Double
        ''' <summary>
        ''' Armdrop and ArmDropSetting differ only by suffix; Visual Basic names are
        ''' case-insensitive, so a new field spelled ArmDrop would clash with Armdrop.
        ''' </summary>
        Dim ArmDropSetting As Double
        Dim SleeveGathers As Double
        Dim SleeveHemCir As Double
        Dim SleeveLength As Double
        Dim SleeveCapHeight As Double
        Dim SleeveHemWidth As Double
        Dim SleeveElbowCir As Double
        Dim SleeveElbowDepth As Double
        Dim SleevePleatWidth As Double

        Dim SleeveCapEase As Double
        ''' <summary>
        ''' Unlike the sleeve values around it, SleeveFlare is an Integer; a fractional value
        ''' converted with CInt rounds half to even, so 2.5 is stored as 2 and 3.5 as 4.
        ''' </summary>
        Dim SleeveFlare As Integer
        Dim SleeveCuffWidth As Double
        Dim SleeveCuffLength As Double


#End Region

#Region "Darts Calculations"
        'Dart Vars
        Dim DartPtVert As Double
        Dim DartPtHorz As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim FTorsoDartPosition As Double
        Dim BTorsoDartPosition As Double
        ''' <summary>
        ''' LFDartLength and LBDartLength put L before the side letter, as UFDartLength and
        ''' UBDartLength do with U below; the matching flags in NewSummaryDetail use the other
        ''' order, such as FLDartLength and BUDartLength.
        ''' </summary>
        Dim LFDartLength As Double
        Dim LBDartLength As Double

        Dim UFDartLength As Double 'Upper FDart Length (used for BTorso Darts and works off of FBody darts)
        Dim UBDartLength As Double

        Dim ShoulderDartPos As Double
        Dim BShoulderDartLength As Double
        Dim DartOverride As Double
        Dim BustCupAdj As Double

        Dim DartWidth As Double
        Dim SideDartPos As Double

        'Dim Geographic Markings
        Dim CrotchWidth As Double
        Dim SideArmPoint As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim SSMove As Double

        Dim SsDrop As Double '"SSDrop" is the distance the waist seam is being dropped in Style Manager or from the base waistline
        Dim CfDrop As Double
        Dim CbDrop As Double


        Dim FChestWidth As Double
        Dim FChestLevel As Double
        Dim BChestWidth As Double
        Dim BChestLevel As Double
        Dim FNeckDepth As Double
        Dim BNeckDepth As Double
        ''' <summary>
        ''' Neckline values exist in a general form (NeckWidth, NeckPoint, NeckSplit) and in front
        ''' and back forms prefixed F and B; they are separate fields, so setting NeckPoint leaves
        ''' FNeckPoint and BNeckPoint unchanged.
        ''' </summary>
        Dim NeckWidth As Double
        Dim NeckPoint As Double 'Distance From CF for Neckline Curve

        Dim FNeckSplit As Double 'May 5, 2015 V7.0
        Dim BNeckSplit As Double
        Dim NeckSplit As Double 'The extra width (split) of the Neckline

        'Aug 21/2015 V7.0
        Dim FNeckHeight As Double
        Dim BNeckHeight As Double
        Dim FNeckWidth As Double
        Dim BNeckWidth As Double

        Dim FNeckPoint As Double 'New VB.NET F Neckline
        Dim BNeckPoint As Double 'New VB.NET B Neckline

        Dim FCrotchExt As Double
        Dim BCrotchExt As Double
        Dim FCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchHeight As Double
        Dim BCrotchWidth As Double

        'Pant Leg Dimensions
        Dim PantCuffWidth As Double
        ''' <summary>
        ''' PantHemCir, PantPanelWidth and PantFlare are Integers among Double pant values, so a
        ''' circumference of 15.75 converted with CInt is kept as 16.
        ''' </summary>
        Dim PantHemCir As Integer
        Dim KneeCir As Double
        Dim PantPanelWidth As Integer
        Dim PantFlare As Integer
        Dim KneeDepth As Double
        Dim ShortsInseamLength As Double
        Dim PantHemMove As Double

        'skirt/Dress/Top Length/Width
        Dim SkirtGathers As Double
        Dim SkirtYokeDepth As Double
        ''' <summary>
        ''' HemFlare and FlareDepth, like FrontHemDepth, BackHemDepth and TrainLength below, are
        ''' Integers and keep whole numbers only.
        ''' </summary>
        Dim HemFlare As Integer
        Dim FlareDepth As Integer

        Dim CfExtension As Double
        Dim CbExtension As Double

        Dim WaistbandWidth As Double
        Dim HipDepth As Double
        Dim PleatWidth As Double
        ''' <summary>
        ''' A separate field from PleatWidth above; setting one leaves the other unchanged.
        ''' </summary>
        Dim SkirtPleatWidth As Double
        Dim KickPleatHeight As Double
        Dim BeltWidth As Double
        Dim HipShape As Double
        Dim LowWaist As Double
        Dim ZipperType As Integer
        Dim StrapWidth As Double
        Dim RuffleLength As Double
        Dim RuffleWidth As Double
        Dim RuffleGathers As Double
        Dim GodetHeight As Double
        Dim GodetWidth As Double
        Dim FrontHemDepth As Integer
        Dim BackHemDepth As Integer
        Dim TrainLength As Integer

        Dim CfLength As Double 'Dec 1, 2018 V7.1
        Dim CfWaistDepth As Double
        Dim CbWaistDepth As Double

        Dim ButtonWidth As Double
        Dim Blousing As Integer 'Save - Oct 14, 2011 v6.1\

        Dim RaiseWaist As Double
        Dim TummyAdj As Double
        Dim BodiceGathers As Double
        Dim TorsoCir As Double
        Dim CasingWidth As Double 'May 5, 2015 VB.NET
        Dim FootLength As Double

        'Nov 15, 2015
        Dim PktDepth As Double 'Depth measurement for pockets that are placed parallel to the grainively
        Dim PktOpen As Double 'The distance between two openings in a pocket
        Dim BagDepth As Double 'Depth Relative to SS

        Dim LPocketHeight As Double
        Dim LPocketWidth As Double
        Dim UPocketHeight As Double
        Dim UPocketWidth As Double
        Dim UFLapHeight As Double 'Upper flap height
        Dim UFlapWidth As Double 'Upper flap width

        ''' <summary>
        ''' PktHeight1 to PktHeight8 and PktWidth1 to PktWidth8 pair by digit with the Pocket1 to
        ''' Pocket8 fields of NewStyle and NewStyleText.
        ''' </summary>
        Dim PktHeight1 As Double
        Dim PktWidth1 As Double
        Dim PktHeight2 As Double
        Dim PktWidth2 As Double
        Dim PktHeight3 As Double
        Dim PktWidth3 As Double
        Dim PktHeight4 As Double
        Dim PktWidth4 As Double
        Dim PktHeight5 As Double
        Dim PktWidth5 As Double
        Dim PktHeight6 As Double
        Dim PktWidth6 As Double
        Dim PktHeight7 As Double
        Dim PktWidth7 As Double
        Dim PktHeight8 As Double
        Dim PktWidth8 As Double

        'Bra Items
        Dim BraHeight As Double
        Dim BraCfWidth As Double
        Dim BraCfHeight As Double
        Dim BraCbHeight As Double
        Dim BraBand As Double
        Dim BraUnderarmHeight As Double
        Dim FStrapOffset As Double
        Dim BStrapOffset As Double
        Dim FStrapLength As Double
        Dim BStrapLength As Double

        'Stretch Fabric (set nums for easy calculations)
        Dim BraStretchType0 As Integer
        ''' <summary>
        ''' BraStretchType0 to BraStretchType4 line up by digit with BraStretchReduction0 to
        ''' BraStretchReduction4 below and BraStretch0 to BraStretch4 in NewStyleText, giving five
        ''' slots that each have an Integer type, a Double reduction and a text label.
        ''' </summary>
        Dim BraStretchType1 As Integer
        Dim BraStretchType2 As Integer
        Dim BraStretchType3 As Integer
        Dim BraStretchType4 As Integer

        ''' <summary>
        ''' StretchReduction, FourWayStretchReduction and PantyStretchReduction are kept apart from
        ''' the five numbered bra slots; PantyStretchType and PantyStretchReduction sit beside the
        ''' PantyStretch label in NewStyleText.
        ''' </summary>
        Dim StretchReduction As Double
        Dim FourWayStretchReduction As Double
        Dim PantyStretchReduction As Double
        Dim StretchType As Integer
        Dim PantyStretchType As Integer

        'Reduction Calculation amounts
        Dim BraStretchReduction0 As Double
        Dim BraStretchReduction1 As Double
        Dim BraStretchReduction2 As Double
        Dim BraStretchReduction3 As Double
        Dim BraStretchReduction4 As Double


#End Region
    End Structure

    ''' <summary>
    ''' Holds display text, and most fields share a name with an Integer field in NewStyle; the text
    ''' and the number are stored independently, so changing a choice means updating both.
    ''' </summary>
    Structure NewStyleText
        Dim UStyle As String
        Dim LStyle As String
        Dim FNeckline As String
        Dim BNeckline As String
        Dim UClosure As String
        Dim BClosure As String
        Dim LClosure As String
        Dim FDarts As String
        Dim BDarts As String

        Dim LWaistline As String
        Dim LDarts As String

        Dim ULength As String
        Dim Styleline As String
        Dim NeckFinish As String

        'Collar Details
        Dim CollarStyle As String
        Dim CollarRollType As String
        Dim CollarStyleLine As String
        Dim ShawlType As String
        Dim NotchShape As String
        Dim LapelStyle As String
        Dim LapelShape As String
        Dim Lining As String

        'Sleeve Details
        Dim SleeveStyle As String
        Dim SleeveCuff As String
        Dim SleeveLenOption As String
        Dim SleeveGodetStyle As String
        Dim SleevePlacket As String
        Dim SleeveHemShape As String
        Dim RaglanStyle As String
        Dim SleevePleat As String
        Dim SleeveSeam As String
        Dim SleeveTreatment As String

        Dim TopLenOption As String
        Dim SkirtLenOption As String
        Dim SheathLenOption As String
        Dim PantLenOption As String

        'Pocket Styles
        Dim LPocket As String
        Dim Pocket1 As String
        Dim Pocket2 As String
        Dim Pocket3 As String
        Dim Pocket4 As String
        Dim Pocket5 As String
        Dim Pocket6 As String
        Dim Pocket7 As String
        Dim Pocket8 As String

        Dim WaistFit As String

        Dim HemlineSweep As String
        Dim HemlineTreatment As String
        Dim HemShape As String
        Dim GodetStyle As String

        Dim InsetPleats As String
        Dim MidriffStyle As String
        Dim KimonoStyle As String

        Dim FWaistStyle As String
        Dim BWaistStyle As String
        Dim UYoke As String
        Dim LYoke As String
        Dim YokeSeam As String
        Dim YokeStyle As String

        Dim PantsHemline As String
        Dim PantLegStyle As String
        Dim CrotchCut As String

        ''' <summary>
        ''' NumTiers and NumGores are Strings here and Integers in NewStyle, so the text form needs
        ''' conversion, for example with Integer.TryParse, before any counting or arithmetic.
        ''' </summary>
        Dim NumTiers As String 'Tiered Dresses
        Dim NumGores As String
        Dim CircleType As String
        Dim CbBackStyle As String
        Dim PeplumStyle As String
        Dim SkirtWrapShape As String
        Dim SkirtFlounce As String
        Dim TrimType As String   '3/11
        'Expert Details Start Here

        Dim LeotardLegStyle As String  'Dec 6
        Dim Silhouette As String

        Dim TrainStyle As String
        Dim TrainWaist As String
        Dim TrainHemline As String
        Dim StretchFactor As String
        Dim PantDartStyle As String

        Dim FDartShape As String
        Dim BDartShape As String

        Dim WaistDart As String
        Dim PantyStretch As String

        Dim BraStretch0 As String
        Dim BraStretch1 As String
        Dim BraStretch2 As String
        Dim BraStretch3 As String
        Dim BraStretch4 As String

        'Extra Expert Fields
        Dim BraLowerBand As String
        Dim BraClosure As String
        Dim BraCupCut As String
        Dim StrapStyle As String
        Dim UCupStyle As String
        Dim BraBackStyle As String
        Dim BraCupShape As String
        Dim BodiceStyle As String   'Bra Bodice Style
        Dim BraCupSeam As String
        Dim BraNumCupSeams As String
        Dim BraUpperCupStyle As String
        Dim PantyStyle As String
        Dim LeotardStyle As String
        Dim CorsetTabs As String
        Dim InsetPanel As String
        Dim PanelStyle As String
        Dim DartStyle As String
        Dim SleeveLength As String
        Dim BHemShape As String

    End Structure

    ''' <summary>
    ''' Records a style's choices mostly as Integer option values and Boolean switches, with its
    ''' name, description, view images and collection details as Strings; GarmentType and
    ''' sGarmentType are separate Integer and String fields, and nothing in the type keeps them in
    ''' step.
    ''' </summary>
    Structure NewStyle

        'Version 7.5 2022
        Dim StyleName As String
        Dim DateEntered As String
        Dim GarmentType As Integer
        Dim sGarmentType As String
        Dim StyleActive As Boolean
        Dim Description As String
        Dim ShortDesc As String
        Dim WildStyle As Boolean
        Dim LayoutSaved As Boolean
        Dim Program As String
        Dim Gender As Integer
        Dim Notes As String
        Dim FrontView As String
        Dim SideView As String
        Dim BackView As String
        Dim StylePic As String
        Dim UStyle As Integer
        Dim LStyle As Integer
        Dim ULength As Integer
        Dim LWaist As Integer
        Dim FNeckline As Integer
        Dim BNeckline As Integer
        Dim UClosure As Integer
        Dim BClosure As Integer
        Dim LClosure As Integer
        Dim FDarts As Integer
        Dim BDarts As Integer
        Dim LDarts As Integer
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        Dim FWaistStyle As Integer
        Dim BWaistStyle As Integer
        Dim UYoke As Integer
        Dim LYoke As Integer
        Dim YokeSeam As Integer
        Dim YokeStyle As Integer
        ''' <summary>
        ''' FYoke and BYoke are Booleans while UYoke and LYoke above are Integers, so the yoke is
        ''' described by both kinds of field at once.
        ''' </summary>
        Dim FYoke As Boolean
        Dim BYoke As Boolean
        Dim CollarStyleLine As Integer
        Dim CollarStyle As Integer
        Dim CollarRollType As Integer
        Dim ShawlType As Integer
        Dim NotchShape As Integer
        Dim LapelStyle As Integer
        Dim LapelShape As Integer
        Dim Lining As Integer
        Dim CollarBand As Boolean
        Dim SleeveStyle As Integer
        Dim SleeveCuff As Integer
        Dim SleevePlacket As Integer
        Dim SleeveHemShape As Integer
        Dim SleeveGodetStyle As Integer
        Dim SleevePleat As Integer
        Dim SleeveSeam As Integer
        Dim SleeveDetachable As Boolean
        Dim SleeveTreatment As Integer
        Dim RaglanStyle As Integer
        Dim ArmholeType As Integer
        Dim PeplumStyle As Integer
        Dim KimonoStyle As Integer
        Dim PantDartStyle As Integer
        Dim SkirtWrapShape As Integer
        Dim MidriffStyle As Integer
        Dim CbBackStyle As Integer
        Dim InsetPleats As Integer
        Dim NumGores As Integer
        Dim NumTiers As Integer
        Dim NumPleats As Integer
        Dim SkirtFlounce As Integer
        Dim TrimType As Integer
        Dim StrapStyle As Integer
        Dim CasingStyle As Integer
        Dim CircleType As Integer
        Dim WaistFit As Integer
        Dim HemlineSweep As Integer
        Dim HemlineTreatment As Integer
        Dim HemShape As Integer
        Dim GodetStyle As Integer
        Dim FWaistPleats As Boolean
        Dim BWaistPleats As Boolean
        Dim BeltedFront As Boolean
        Dim BeltedBack As Boolean
        Dim CFBoxPleat As Boolean
        Dim CbBoxPleat As Boolean
        Dim SsBoxPleat As Boolean
        Dim FKickPleat As Boolean
        Dim BKickPleat As Boolean
        Dim BeltLoops As Boolean
        Dim SkortPanel As Boolean
        Dim LPocket As Integer
        Dim Pocket1 As Integer
        Dim Pocket2 As Integer
        Dim Pocket3 As Integer
        Dim Pocket4 As Integer
        Dim Pocket5 As Integer
        Dim Pocket6 As Integer
        Dim Pocket7 As Integer
        Dim Pocket8 As Integer
        Dim TrainStyle As Integer
        Dim TrainWaist As Integer
        Dim TrainHemline As Integer
        Dim CrotchCut As Integer
        Dim PantLegStyle As Integer
        Dim WildCut As Boolean
        Dim PantsHemline As Integer
        Dim LeotardLegStyle As Integer
        Dim Silhouette As Integer
        Dim TopLenOption As Integer
        Dim SkirtLenOption As Integer
        Dim SheathLenOption As Integer
        Dim PantLenOption As Integer
        Dim SleeveLenOption As Integer
        Dim CorsetTabs As Integer
        Dim FDartShape As Integer
        Dim BDartShape As Integer
        Dim DolmanSleeveStyle As Integer
        Dim LacingAdj As Boolean
        Dim NeckFinish As Integer
        Dim InsetPanel As Integer
        Dim Ruching As Boolean
        Dim GloveStyle As Integer
        Dim Casing As Boolean

        'Collars & Sleeves

        Dim LappedShoulder As Boolean
        Dim Footies As Boolean
        Dim SnapCrotch As Boolean
        Dim NursingStyle As Boolean
        Dim BraCupCut As Integer
        Dim BraNumCupSeams As Integer
        Dim BraLowerBand As Integer
        Dim Mastectomy As Boolean
        Dim ShelfBra As Boolean
        Dim BraClosure As Integer
        Dim BraCupShape As Integer
        Dim BraUpperCupStyle As Integer
        Dim BraCupSeam As Integer
        Dim BraBackStyle As Integer
        Dim CrotchPanel As Boolean 'Crotchless?
        Dim PantyStyle As Integer
        Dim LeotardStyle As Integer
        Dim PanelStyle As Integer
        Dim PantGusset As Boolean
        Dim SleeveGusset As Boolean
        Dim KneePleat As Boolean
        Dim ShoulderPlacket As Boolean
        Dim CollectionName As String
        ''' <summary>
        ''' IsCollectionStyle starts False while CollectionName and CollectionDescription start as
        ''' Nothing; none of the three updates the others.
        ''' </summary>
        Dim IsCollectionStyle As Boolean
        Dim CollectionDescription As String

        'Version 7.5 2022 - not used anymore
        Dim Styleline As Integer
        Dim DartStyle As Integer
        Dim BodiceStyle As Integer
        Dim UnderarmPlacket As Boolean
    End Structure
#End Region


#Region "Optional Chart Variables  V6.9.08 2014"
    'Used in Optional Chart only
    Structure NewOptionalChart
        'Used in the Optional Chart only
        Dim ShortLength As Integer
        ''' <summary>
        ''' ShortLength, KneeLength, FloorLength, InseamLength, KneeDepth and SideseamFloor are
        ''' Integers while ElbowLength and WristLength are Doubles, so under half-to-even rounding
        ''' CInt(32.5) stores 32; KneeDepth is a Double in NewStyleSetting.
        ''' </summary>
        Dim KneeLength As Integer
        Dim FloorLength As Integer
        Dim InseamLength As Integer
        Dim ElbowLength As Double
        Dim WristLength As Double
        Dim KneeDepth As Integer
        ''' <summary>
        ''' UnderBust, DartPtVert and DartPtHorz reuse names from Measures and NewStyleSetting but
        ''' are separate storage; a value set here does not reach those structures.
        ''' </summary>
        Dim UnderBust As Double
        Dim DartPtVert As Double
        Dim DartPtHorz As Double
        Dim HighHipCir As Double
        Dim SideseamFloor As Integer
        'Meas
        Dim Meas1 As Double
        ''' <summary>
        ''' Meas1 to Meas10 pair by digit with MeasText1 to MeasText10 and DMeasText1 to
        ''' DMeasText10, the same three-way slot pattern used by the notes in NewNotes.
        ''' </summary>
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

#End Region


    Structure NewLength 'saved as inches or cms
        ''' <summary>
        ''' The type carries no unit of its own, so the unit a value was stored in must be known
        ''' from elsewhere when it is read or converted.
        ''' </summary>
        Dim Length1 As Double
        Dim Length2 As Double
        Dim Length3 As Double
        Dim Length4 As Double
        Dim Length5 As Double
        Dim Length6 As Double
        Dim Length7 As Double
        Dim Length8 As Double
        Dim Length9 As Double
        Dim Length10 As Double
        Dim Width1 As Double
        Dim Width2 As Double
    End Structure

    Structure NewPrintSettings
        'Standard Printing
        Dim PrintScale As Integer
        ''' <summary>
        ''' AllToBlack, PrintScaleOn, TileSelectOn and PieceSelectOn are independent switches that
        ''' all start False.
        ''' </summary>
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        Dim PrintMarkStyle As Short 'Used to determine the type of marks being used
        '0 = Use Constant Mark Width
        '1 = Use Double Lines
        '2 = Use Proportional line width

        Dim PrintSetup As Boolean
        ''' <summary>
        ''' A separate field from the PrintMarks flag in NewReminders; the two do not share storage.
        ''' </summary>
        Dim PrintMarks As Boolean
    End Structure

    Structure NewInstalledModules
        ''' <summary>
        ''' One Boolean per module, all False by default; PDS, MTF and GRD also appear as flags in
        ''' NewLearning, NewContents and NewVideos, which are separate fields.
        ''' </summary>
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim VELROVEX As Boolean
        Dim CYVERA As Boolean
        Dim VELSANIA As Boolean
        Dim BLB As Boolean
        Dim FENTEVEX As Boolean
    End Structure

    'Drawing object settings
    Structure NewObjectSetting
        ''' <summary>
        ''' Layer, Style, Width and Type are Integers describing one drawing object; Type is in
        ''' brackets because it is a reserved word in Visual Basic, and the Color field's type is
        ''' written with its namespace to keep it distinct from the field named Color.
        ''' </summary>
        Dim Layer As Integer
        Dim Color As System.Drawing.Color
        Dim Style As Integer
        Dim Width As Integer
        Dim [Type] As Integer
    End Structure

    'Accessory dimensions and which of them are used
    Structure NewAccessorySetting
        ''' <summary>
        ''' Each of the eight dimensions from Height to OpenWidth pairs with a b-prefixed Boolean,
        ''' so a value of 0 can be told apart from an unused one by its flag; HandleLength is the
        ''' only value without a flag.
        ''' </summary>
        Dim Height As Double
        Dim Length As Double
        Dim Width As Double
        Dim Diameter As Double
        Dim Depth As Double
        Dim Circum As Double
        Dim OpenHeight As Double
        Dim OpenWidth As Double
        Dim bHeight As Boolean
        Dim bLength As Boolean
        Dim bWidth As Boolean
        Dim bDiameter As Boolean
        Dim bDepth As Boolean
        Dim bCircum As Boolean
        Dim bOpenHeight As Boolean
        Dim bOpenWidth As Boolean
        Dim HandleLength As Double
    End Structure

    Structure Point2d
        ''' <summary>
        ''' Holds Double coordinates, unlike System.Drawing.Point, which holds Integers; converting
        ''' to PointF narrows to Single, and converting to Point needs rounding or truncation such
        ''' as Point.Round.
        ''' </summary>
        Dim X As Double
        Dim Y As Double
    End Structure

    'Print Setup
    Structure newLayoutDetails
        ''' <summary>
        ''' Layouts() is the only array among these structures; it is Nothing until ReDim, and
        ''' because arrays are reference types, copying a newLayoutDetails value copies only the
        ''' reference, so the copy and the original share one array.
        ''' </summary>
        Dim LayoutName As String 'remove soon, not needed for printing

        Dim LayoutCount As Integer
        Dim sSpread As String
        Dim FabricDesc As String
        Dim Swatch As String
        Dim SpreadType As Integer

        ''' <summary>
        ''' FWidth and FLength are Doubles; this FWidth is a separate field from the FWidth
        ''' measurement in Measures.
        ''' </summary>
        Dim FWidth As Double
        Dim FLength As Double

        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        'Just for reading and sorting the printing file - not used for printing
        Dim Layouts() As String
    End Structure

    '**** These structures hold the settings from the CameoXraySettings file
    'Get the CameoSettings file from the Lib_Maint_pro program that is set up in Acrobat DC (to save ink)
    '**** When the XML file is saved, it saves the ToString of the color. When read in VB.NET, use: Color.FromName("color")
    'Object Lines Settings
    Structure NewCameoObjectSettings
        'Common Edge
        Public CEStyle As Integer
        ''' <summary>
        ''' Each line type from CE to PL has Style, Width and Color fields; DE and FE keep the same
        ''' three in Width, Style, Color order, while NE, DH and SY have only Width and Color;
        ''' Public here behaves the same as Dim in the other structures.
        ''' </summary>
        Public CEWidth As Integer
        ''' <summary>
        ''' Color.FromName returns a Color even for a name that is not a known color, with all ARGB
        ''' components 0, so such a name loads as transparent black rather than failing.
        ''' </summary>
        Public CEColor As Color
        'Stitch Line
        Public SEStyle As Integer
        Public SEWidth As Integer
        Public SEColor As Color
        'Cut On Line
        Public COStyle As Integer
        Public COWidth As Integer
        Public COColor As Color
        'Internal Edge
        Public IEStyle As Integer
        Public IEWidth As Integer
        Public IEColor As Color
        'Grain Edge
        Public GEStyle As Integer
        Public GEWidth As Integer
        Public GEColor As Color
        'Grainline
        Public GRStyle As Integer
        Public GRWidth As Integer
        Public GRColor As Color
        'Stripe Line
        Public STStyle As Integer
        Public STWidth As Integer
        Public STColor As Color
        'Plaid Line
        Public PLStyle As Integer
        Public PLWidth As Integer
        Public PLColor As Color

        'Not settings that can be changed in the View Menu, user $$ settings
        'Dart Edge
        Public DEWidth As Integer
        Public DEStyle As Integer
        Public DEColor As Color
        'Notch Edges
        Public FEWidth As Integer
        Public FEStyle As Integer
        Public FEColor As Color
        ''' <summary>
        ''' NE has no Style field, so notch edges take only a width and a color from this structure,
        ''' while FE above also carries a style.
        ''' </summary>
        Public NEWidth As Integer
        Public NEColor As Color
        'Drill Holes/Symbols
        Public DHWidth As Integer
        Public DHColor As Color
        'Symbol
        Public SYWidth As Integer
        Public SYColor As Color

    End Structure

End Module
