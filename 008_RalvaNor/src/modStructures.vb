''' <summary>
''' Holds the program's shared state as module-level Friend fields, each one value of a structure
''' declared below, so any code in the assembly reads and writes the same measurements, settings,
''' style choices and paths without passing them around. Every type here is a Structure, so these
''' globals start zero-filled: numbers 0, Booleans False, strings and arrays Nothing, Color fields
''' Color.Empty. Copying one into a local or passing it ByVal gives an independent copy, so changes
''' must go to the module field itself or be assigned back to it.
''' </summary>
Module modStructures

    ''' <summary>
    ''' For a Structure, As New only runs the implicit parameterless constructor, so this holds the
    ''' same zero-filled value the plain declarations below get.
    ''' </summary>
    Friend udtMeas As New Measures
    ''' <summary>
    ''' Each path string is Nothing until assigned, so callers joining or testing these paths should
    ''' allow for Nothing as well as an empty string.
    ''' </summary>
    Friend udtFilePaths As NewFilePath
    Friend udtGlobal As NewGlobalSetting
    Friend udtFormSettings As NewFormSettings
    Friend udtPrint As NewPrintSettings

    Friend udtStyle As NewStyle
    Friend udtStyleText As NewStyleText

    Friend udtText As NewTextSetting
    Friend udtDisplay As NewDisplayRes
    ''' <summary>
    ''' TempObj and Obj have identical field lists but distinct structure types, so one cannot be
    ''' assigned to the other directly; copying between them has to go field by field.
    ''' </summary>
    Friend TempObj As NewTempObjectSetting
    Friend Obj As NewObjectSetting

    Friend udtLength As NewLength
    Friend udtModules As NewInstalledModules
    Friend udtShow As NewShowSettings
    Friend udtCount As NewStyleCount
    ''' <summary>
    ''' SelFilter has the same fields as Obj plus Kind, and it is a separate type too, so Obj cannot
    ''' be assigned to it directly either.
    ''' </summary>
    Friend SelFilter As NewSelectionFilter
    ''' <summary>
    ''' objCameo groups many per-prefix line settings in one value; reading a single field off the
    ''' module field avoids copying the whole structure.
    ''' </summary>
    Friend objCameo As NewCameoObjectSettings

    Friend udtLearning As NewLearning

    Friend udtContents As NewContents
    Friend udtVideos As NewVideos
    Friend udtClient As NewClient
    Friend udtCompany As NewCompanyInfo
    Friend udtOptionalChart As NewOptionalChart
    Friend udtImagePath As NewImagePath
    '---------------------------------------------------------------------------
    Structure Point2d
        ''' <summary>
        ''' X and Y are plain Doubles with no unit or range enforced; a new Point2d is (0, 0).
        ''' </summary>
        Dim X As Double
        Dim Y As Double
    End Structure
    ''' <summary>
    ''' Measures keeps most body figures as Doubles, but a few items (cup size, age, dates, photos)
    ''' are Strings, so code that does arithmetic on a chart must not treat every field as numeric.
    ''' </summary>
    Structure Measures
        ''' <summary>
        ''' The array starts as Nothing and must be sized with ReDim before use; copying a Measures
        ''' value copies only the array reference, so both copies then share and change the same
        ''' elements.
        ''' </summary>
        Dim ChartName() As String
        Dim ChestCir As Double
        Dim Cb As Double
        Dim BWidth As Double
        Dim NeckCir As Double
        Dim WaistCir As Double
        Dim HipCir As Double
        Dim CrotchLength As Double
        Dim Height As Double
        ''' <summary>
        ''' BraCupSize is text rather than a number, so it takes no part in numeric measurement
        ''' calculations without a conversion by the caller.
        ''' </summary>
        Dim BraCupSize As String
        Dim Bicep As Double
        Dim ShWrist As Double
        ''' <summary>
        ''' Age is stored as a String, so comparing two ages here compares text; for example "9"
        ''' sorts after "10".
        ''' </summary>
        Dim Age As String
        Dim UnderBust As Double
        Dim BustRadius As Double
        Dim BustDepth As Double
        Dim BustPoint As Double
        Dim BraBustPt As Double
        Dim BraBustCir As Double
        Dim BustCurve As Double
        Dim BustMound As Double
        Dim Cf As Double
        Dim FWidth As Double
        Dim ShLth As Double
        Dim FSlope As Double
        Dim BSlope As Double
        Dim SeatedFigure As Boolean
        ''' <summary>
        ''' DateEntered is free text; nothing in this structure checks its format, so parsing it
        ''' back to a date can fail on unexpected input.
        ''' </summary>
        Dim DateEntered As String
        Dim Notes As String
        Dim ChartActive As Boolean
        ''' <summary>
        ''' Units, ChartType and BodySide are Integers that default to 0 on a fresh value, so 0 has
        ''' to be a meaningful or guarded case wherever they are read.
        ''' </summary>
        Dim Units As Integer
        Dim ChartType As Integer
        Dim BodySide As Integer
        ''' <summary>
        ''' Each photo reference is a String that stays Nothing until set.
        ''' </summary>
        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
    End Structure
    ''' <summary>
    ''' All is an ordinary field like the others; nothing in the structure sets or clears the
    ''' remaining flags when All changes, so keeping them consistent is up to the code that writes
    ''' them.
    ''' </summary>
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
    ''' NewContents has the same flags as NewVideos except Projects, so code that copies between the
    ''' two must skip that field.
    ''' </summary>
    Structure NewContents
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
    ''' <summary>
    ''' NewLearning names its print flag Printing, not Print as in NewVideos and NewContents, and it
    ''' lists its flags in a different order, so copying between these structures must match fields
    ''' by name.
    ''' </summary>
    Structure NewLearning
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
    ''' <summary>
    ''' Every flag starts False, so a fresh value reports no module installed until the flags are
    ''' set.
    ''' </summary>
    Structure NewInstalledModules
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim VELROVEX As Boolean
        Dim CYVERA As Boolean
        Dim VELSANIA As Boolean
        Dim BLB As Boolean
        Dim FENTEVEX As Boolean
    End Structure
    ''' <summary>
    ''' Width and Height are 0 until assigned, so any ratio or scaling worked out from them needs
    ''' them filled first.
    ''' </summary>
    Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure
    Structure NewFilePath
        Dim ReportCurrPath As String
        Dim CurrPath As String
        Dim LastReportOpenPath As String
        Dim LastReportSavePath As String
        Dim LastCADOpenPath As String
        Dim LastCADSavePath As String
        Dim BackUpPath As String
    End Structure
    ''' <summary>
    ''' One flat structure mixing identity, licensing, interface and unit settings; Strings start as
    ''' Nothing and Integers as 0 until something loads them.
    ''' </summary>
    Structure NewGlobalSetting
        Dim Program As String
        Dim ProgramTitle As String
        Dim ProgramShortName As String
        Dim FileExt As String
        Dim SkinName As String
        Dim ProgramLaunch As Boolean
        Dim LastUpdate As String
        ''' <summary>
        ''' CameoModule is an Integer while HelpModule is a String, so the two cannot be compared or
        ''' swapped without conversion.
        ''' </summary>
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
        Dim HelpExpand As Boolean
        Dim OpenPDS As Boolean
        Dim OpenTDRName As String
        Dim OpenTDRFront As Boolean
        Dim OpenTDRBack As Boolean
        Dim OpenStyleName As String
        ''' <summary>
        ''' The unit setting is held three times, as Integer, Double and String; they are
        ''' independent fields, so writing one leaves the other two unchanged and each must be
        ''' updated explicitly.
        ''' </summary>
        Dim iUnits As Integer
        Dim dUnits As Double
        Dim sUnits As String
        ''' <summary>
        ''' RoundUnits is an Integer, so it cannot hold a fractional value; 0 on a fresh structure.
        ''' </summary>
        Dim RoundUnits As Integer
        Dim sUnitsAbr As String
        Dim sYdUnits As String
    End Structure
    Structure NewFormSettings
        Dim WindowState As Integer
        Dim formMainWidth As Integer
        Dim formMainHeight As Integer
        ''' <summary>
        ''' formMainSize is stored separately from formMainWidth and formMainHeight, just as each Pt
        ''' field is stored apart from its X and Y pair, so updating one form of a value does not
        ''' update the other.
        ''' </summary>
        Dim formMainSize As System.Drawing.Size
        Dim formMainX As Integer
        Dim formMainY As Integer
        ''' <summary>
        ''' System.Drawing.Point and Size are value types, so copying formMainPt out and changing
        ''' its X does not change this field until it is assigned back.
        ''' </summary>
        Dim formMainPt As System.Drawing.Point
        Dim formDockerX As Integer
        Dim formDockerY As Integer
        Dim formDockerPt As System.Drawing.Point
        Dim formHelpWidth As Integer
        Dim formHelpHeight As Integer
        Dim formHelpSize As System.Drawing.Size
        Dim formHelpX As Integer
        Dim formHelpY As Integer
        Dim formHelpPt As System.Drawing.Point
        Dim formTextX As Integer
        Dim formTextY As Integer
        Dim formTextPt As System.Drawing.Point
        Dim formTapeMeasX As Integer
        Dim formTapeMeasY As Integer
        Dim formTapeMeasPt As System.Drawing.Point
    End Structure
    Structure NewPrintSettings
        Dim PrintScale As Integer 'document print scale
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        ''' <summary>
        ''' PrintMarkStyle is a Short, so values outside -32768 to 32767 overflow when assigned.
        ''' </summary>
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        Dim PrintMarks As Boolean
    End Structure
    Structure NewTextSetting
        Dim TextHeight As Double
        Dim TextAngle As Double
        Dim FontName As String
        ''' <summary>
        ''' Justify is a Short like PrintMarkStyle and starts at 0.
        ''' </summary>
        Dim Justify As Short
        ''' <summary>
        ''' A fresh TextColor is Color.Empty, which compares unequal to named colors such as
        ''' Color.Black, so an unset color can be told apart from a chosen one.
        ''' </summary>
        Dim TextColor As Color
        Dim DimTextHeight As Double
        Dim PrintText As Boolean
    End Structure
    ''' <summary>
    ''' Ten numbered length slots and two width slots, all Doubles starting at 0.
    ''' </summary>
    Structure NewLength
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
    Structure NewShowSettings
        Dim ShowUpdate As Boolean
        Dim ShowHelp As Boolean
        Dim ShowAllClients As Boolean
        Dim ShowMovies As Boolean
        Dim ShowAllCharts As Boolean
        Dim ShowAllStyles As Boolean
    End Structure
    Structure NewObjectSetting
        ''' <summary>
        ''' Layer, Style, Width and Type are Integers defaulting to 0, and Color defaults to
        ''' Color.Empty, so a fresh value differs from any set color.
        ''' </summary>
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure
    Structure NewSelectionFilter
        ''' <summary>
        ''' Kind is the only field this structure adds to the NewObjectSetting field list.
        ''' </summary>
        Dim Kind As Integer
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure
    Structure NewTempObjectSetting
        Dim Layer As Integer
        Dim Color As Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure
    ''' <summary>
    ''' The fields come in groups that share a two-letter prefix; most groups have Style, Width and
    ''' Color, but NE, DH and SY have only Width and Color, so code looping over the groups must not
    ''' expect a Style for those three.
    ''' </summary>
    Structure NewCameoObjectSettings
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
        ''' <summary>
        ''' In the DE and FE groups Width is declared before Style, the reverse of the earlier
        ''' groups; code that reads fields by name is unaffected.
        ''' </summary>
        Dim DEWidth As Integer
        Dim DEStyle As Integer
        Dim DEColor As Color
        Dim FEWidth As Integer
        Dim FEStyle As Integer
        Dim FEColor As Color
        Dim NEWidth As Integer
        Dim NEColor As Color
        Dim DHWidth As Integer
        Dim DHColor As Color
        Dim SYWidth As Integer
        Dim SYColor As Color
    End Structure
    ''' <summary>
    ''' Every field except StyleName and GarmentType is a Boolean; many names match fields of
    ''' NewStyle (where they are Integers), so each flag stays False until set and carries no option
    ''' value itself.
    ''' </summary>
    Structure NewStyleCount
        Dim StyleName As String
        Dim GarmentType As Integer
        Dim UStyle As Boolean
        Dim LStyle As Boolean
        Dim ULength As Boolean
        Dim LWaist As Boolean
        ''' <summary>
        ''' FNeck and BNeck here differ from FNeckline and BNeckline in NewStyle, so matching the
        ''' two structures by name needs these mapped by hand.
        ''' </summary>
        Dim FNeck As Boolean
        Dim BNeck As Boolean
        Dim UClosure As Boolean
        Dim LClosure As Boolean
        Dim BClosure As Boolean
        Dim NumFTorsoDarts As Boolean
        Dim NumBTorsoDarts As Boolean
        Dim NumFWaistDarts As Boolean
        Dim NumBWaistDarts As Boolean
        Dim FDarts As Boolean
        Dim BDarts As Boolean
        Dim LDarts As Boolean
        Dim FWaistStyle As Boolean
        Dim BWaistStyle As Boolean
        Dim CollarStyle As Boolean
        Dim CollarStyleline As Boolean
        Dim CollarShawlType As Boolean
        Dim CollarLapelStyle As Boolean
        Dim CollarRollType As Boolean
        Dim CollarBand As Boolean
        Dim SleeveStyle As Boolean
        Dim SleeveSeam As Boolean
        Dim SleeveHemShape As Boolean
        Dim SleevePlacket As Boolean
        Dim SleeveCuff As Boolean
        Dim SleeveGodetStyle As Boolean
        Dim SleevePleat As Boolean
        Dim SleeveDetachable As Boolean
        Dim SleeveGusset As Boolean
        Dim SleeveRaglanStyle As Boolean
        Dim SkirtLenOption As Boolean
        Dim SheathLenOption As Boolean
        Dim PantLenOption As Boolean
        Dim SleeveLenOption As Boolean
        Dim CbBackStyle As Boolean
        Dim InsetPleats As Boolean
        Dim LPocket As Boolean
        Dim HemlineTreatment As Boolean
        Dim HemlineSweep As Boolean
        Dim HemShape As Boolean
        Dim PantLegStyle As Boolean
        Dim PantsHemline As Boolean
        Dim CrotchCut As Boolean
        Dim WildCut As Boolean
        Dim SkortPanel As Boolean
        Dim TrainStyle As Boolean
        Dim FWaistDartStyle As Boolean
        Dim BWaistDartStyle As Boolean
        Dim BodiceStyle As Boolean
        Dim LeotardLegStyle As Boolean
        Dim Silhouette As Boolean
        Dim ShoulderPlacket As Boolean
        Dim Linings As Boolean
        Dim KimonoStyle As Boolean
        Dim WaistFit As Boolean
        Dim Yoke As Boolean
        Dim BraAccessibility As Boolean
        Dim BraCupSeamline As Boolean
        Dim BraNumCupSeams As Boolean
        Dim BraLowerBand As Boolean
        Dim BraClosure As Boolean
        Dim BraCupShape As Boolean
        Dim BraUpperCupStyle As Boolean
        Dim BraBackStyle As Boolean
        Dim BraStrapStyle As Boolean
        Dim BraCorsetTabs As Boolean
        Dim BraStyleline As Boolean
        Dim PantyStyle As Boolean
        Dim LeotardStyle As Boolean
        Dim CrotchPanel As Boolean
        Dim Pleats As Boolean
        Dim DartStyle As Boolean
    End Structure
    ''' <summary>
    ''' Most option fields are Integers defaulting to 0, so 0 is what an unset option reads as; the
    ''' Booleans start False.
    ''' </summary>
    Structure NewStyle

        Dim StyleName As String
        Dim DateEntered As String
        Dim GarmentType As Integer
        Dim StyleActive As Boolean

        Dim Description As String
        Dim ShortDesc As String
        Dim WildStyle As Boolean
        Dim LayoutSaved As Boolean
        Dim Program As String
        Dim Notes As String

        Dim FrontView As String
        Dim SideView As String
        Dim BackView As String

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
        ''' FYoke and BYoke are Booleans, while UYoke, LYoke, YokeSeam and YokeStyle are Integers.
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

        Dim RaglanStyle As Integer
        Dim ArmholeType As Integer
        Dim PeplumStyle As Integer
        Dim KimonoStyle As Integer
        Dim DartStyle As Integer
        Dim SkirtWrapShape As Integer
        Dim MidriffStyle As Integer
        Dim CbBackStyle As Integer
        Dim Styleline As Integer

        Dim InsetPleats As Integer
        Dim NumGores As Integer
        Dim NumTiers As Integer
        Dim SkirtFlounce As Integer
        Dim StrapStyle As Integer
        Dim CasingStyle As Integer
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

        ''' <summary>
        ''' LPocket and Pocket1 through Pocket8 are nine separate Integer fields, not an array, so
        ''' code that walks them must name each one.
        ''' </summary>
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

        Dim NumPleats As Integer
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
        Dim InsetPanel As Integer
        Dim Ruching As Boolean
        Dim GloveStyle As Integer
        Dim Casing As Boolean
        Dim LappedShoulder As Boolean
        Dim Footies As Boolean
        Dim SnapCrotch As Boolean
        Dim NursingStyle As Boolean

        ''' <summary>
        ''' BraCupCut, NumCupSeams and LowerBraBand exist alongside BraCupSeam, BraNumCupSeams and
        ''' BraLowerBand declared further down; they are separate storage, so a value written to one
        ''' is not seen through the other.
        ''' </summary>
        Dim BraCupCut As Integer
        Dim NumCupSeams As Integer
        Dim LowerBraBand As Integer
        Dim Mastectomy As Boolean
        Dim BraClosure As Integer
        Dim BraCupShape As Integer
        Dim UCupStyle As Integer
        Dim BraBackStyle As Integer

        Dim CrotchPanel As Boolean
        Dim PantyStyle As Integer
        Dim LeotardStyle As Integer
        Dim PanelStyle As Integer
        Dim PantGusset As Boolean
        Dim SleeveGusset As Boolean
        Dim KneePleat As Boolean
        Dim ShoulderPlacket As Boolean
        Dim BraUpperCupStyle As Integer
        Dim BraCupSeam As Integer
        Dim BraNumCupSeams As Integer
        Dim BraLowerBand As Integer

        Dim BodiceStyle As Integer

    End Structure
    ''' <summary>
    ''' Every field is a String, often sharing a name with an Integer option in NewStyle; each is
    ''' Nothing until assigned, so String.IsNullOrEmpty is the test that covers both unset and
    ''' blank.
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

        Dim CollarStyle As String
        Dim CollarRollType As String
        Dim CollarStyleLine As String
        Dim ShawlType As String
        Dim NotchShape As String
        Dim LapelStyle As String
        Dim LapelShape As String
        Dim Lining As String

        Dim SleeveStyle As String
        Dim SleeveCuff As String
        Dim SleeveLenOption As String
        Dim SleeveGodetStyle As String
        Dim SleevePlacket As String
        Dim SleeveHemShape As String
        Dim RaglanStyle As String
        Dim SleevePleat As String
        Dim SleeveSeam As String

        Dim TopLenOption As String
        Dim SkirtLenOption As String
        Dim SheathLenOption As String
        Dim PantLenOption As String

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
        Dim NumTiers As String
        Dim NumGores As String
        Dim CbBackStyle As String

        Dim PeplumStyle As String
        Dim SkirtWrapShape As String
        Dim SkirtFlounce As String
        Dim LeotardLegStyle As String
        Dim Silhouette As String
        Dim Styleline As String

        Dim TrainStyle As String
        Dim TrainWaist As String
        Dim TrainHemline As String

        ''' <summary>
        ''' StretchFactor, PantyStretch and the BraStretch fields are Strings, so any arithmetic on
        ''' them needs an explicit conversion that can fail on non-numeric text.
        ''' </summary>
        Dim StretchFactor As String
        Dim DartStyle As String
        Dim FDartShape As String
        Dim BDartShape As String

        Dim WaistDart As String
        Dim PantyStretch As String

        ''' <summary>
        ''' The five BraStretch slots are numbered from 0, unlike the other numbered fields in this
        ''' module, which start at 1.
        ''' </summary>
        Dim BraStretch0 As String
        Dim BraStretch1 As String
        Dim BraStretch2 As String
        Dim BraStretch3 As String
        Dim BraStretch4 As String

        Dim LowerBraBand As String
        Dim BraClosure As String
        Dim BraCupCut As String
        Dim StrapStyle As String
        Dim NumCupSeams As String
        Dim UCupStyle As String
        Dim BraBackStyle As String
        Dim BraCupShape As String
        Dim BodiceStyle As String
        Dim PantyStyle As String
        Dim LeotardStyle As String
        Dim CorsetTabs As String
        Dim InsetPanel As String
        Dim PanelStyle As String

        Dim BraLowerBand As String
        Dim BraCupSeam As String
        Dim BraNumCupSeams As String
        Dim BraUpperCupStyle As String

    End Structure
    ''' <summary>
    ''' All contact fields are Strings defaulting to Nothing; ChartActive is the only non-text
    ''' field.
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
        Dim ChartActive As Boolean
    End Structure
    ''' <summary>
    ''' Logo and Watermark are Strings, not images, and are Nothing until set.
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
    Structure NewOptionalChart
        ''' <summary>
        ''' ShortLength, KneeLength, FloorLength, InseamLength, KneeDepth and SideseamFloor are
        ''' Integers while the other measurements are Doubles; a Double stored into them, implicitly
        ''' or with CInt, rounds to the nearest even whole number, so 2.5 becomes 2 and 3.5 becomes
        ''' 4.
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
        ''' Ten numbered Double slots, Meas1 through Meas10; the MeasText and DMeasText fields below
        ''' carry the same numbers, but the structure does not link them.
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
    ''' Each entry is a separate String folder setting, Nothing until assigned.
    ''' </summary>
    Structure NewImagePath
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
End Module
