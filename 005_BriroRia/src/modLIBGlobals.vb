' Holds the program's module-wide shared state: install-relative file and folder paths, form and
' navigation flags, save/print/open mode flags, and the measurements, lengths and Point2d
' positions passed between pattern-drafting routines. Every field is Friend, so any code in the
' assembly reads and writes the same copy, with no locking and no reset method. Field initializers
' run once in declaration order when the module is first touched, so paths built from gsSystemPath
' depend on it being declared first. Fields without initializers start at the type default: 0,
' False or Nothing. Option Strict Off lets these fields be assigned across numeric types with
' implicit conversion.
Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System.IO.Stream
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient

Imports System.Reflection.MethodBase
Imports CADEngine.NET
Imports CADEngine.NET.Enums
Imports CADEngine.NET.Structures
Imports DevExpress.XtraRichEdit
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit.API.Native

Module modLIBGlobals

    ''' <summary>
    ''' Base folder for every path below; DirectoryPath has no trailing separator, so each derived
    ''' path supplies its own leading backslash.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Only the extension is stored here, with no file name; .sdf is the SQL Server Compact
    ''' database extension, matching the SqlServerCe import.
    ''' </summary>
    Friend gsChartsExt As String = ".sdf"
    ''' <summary>
    ''' These initializers must stay below gsSystemPath, because module fields initialize in
    ''' declaration order; moved above it, they would be built from a Nothing base and start at
    ''' "\Drawings\...". Values ending in a backslash are folders that take a file name appended
    ''' directly, while the rest name single files.
    ''' </summary>
    Friend gsCollectionsStyles As String = gsSystemPath & "\Drawings\Collections\"
    Friend gsCollectionsHTML As String = gsSystemPath & "\Contents\HTML\collections.htm"
    Friend gsSummaryRTF As String = gsSystemPath & "\Contents\Summary\summary.docx"
    Friend gsDimensionsRTF As String = gsSystemPath & "\Contents\Summary\dimensions.docx"
    Friend gsDefaultsRTF As String = gsSystemPath & "\Contents\Summary\defaults.docx"
    Friend gsDesignerImagesPath As String = gsSystemPath & "\Drawings\Designer\"
    Friend gsMeasChartHTML As String = gsSystemPath & "\Contents\HTML\Chart.htm"
    ''' <summary>
    ''' Full operating-system display name, read once at module initialization and not refreshed
    ''' afterwards.
    ''' </summary>
    Friend gsWinVer As String = My.Computer.Info.OSFullName


    ' Function Specification: Module Level Variables
    ' Parameters  
    ' Variables: 
    ' -giInterfaceClassic: Classic (separate window for pattern design)
    ' -giInterfaceDesigner: Designer (software handles design as one piece)
    ' Calls:  None
    ' Notes: 
    ' Revision History:
    '*******************************************************************************
    Friend gsPhotosData As String
    ''' <summary>
    ''' These String fields have no initializer, so they are Nothing until assigned; concatenating
    ''' one with &amp; treats Nothing as an empty string, but calling a String method on it throws.
    ''' </summary>
    Friend gsStylesData As String
    Friend gsLibStylesData As String
    Friend gsDesignerData As String

    Friend gsDrawingsPath As String
    Friend gsLanguageData As String
    Friend gsFileExt As String
    Friend gsFilePath As String

    ''' <summary>
    ''' Integer and Boolean globals start at 0 and False, so any flag tested before it is first
    ''' assigned takes its default branch.
    ''' </summary>
    Friend giWelcomeFlag As Integer
    Friend giBodySideXData As Integer

    Friend gbResetDividerColor As Boolean
    Friend gbShowBorders As Boolean
    Friend gsCurrentNav As String
    Friend gsSummariesData As String
    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is dimensioned or assigned, and
    ''' indexing it before then throws a NullReferenceException.
    ''' </summary>
    Friend gsCollectionList() As String

    Friend gsCollection As String
    Friend gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean

    Friend Const giInterfaceClassic As Int32 = 0
    Friend Const giInterfaceDesigner As Int32 = 1

    Friend gsReprintsPath As String
    Friend gbShowAllFiles As Boolean


    Friend gsPrintChartRTF As String
    Friend iRecursiveCnt As Int32
    Friend gbCommaSep As Boolean
    Friend gbUseUSCulture As Boolean
    Friend giMenuFlag As Integer

    Friend gdNecklineElastic As Double
    Friend gdTopElastic As Double
    Friend gdBottomElastic As Double
    Friend gdUFWaistLength As Double
    Friend gdUBWaistLength As Double
    Friend gdFLTopBand As Double
    Friend gdBLTopBand As Double
    Friend gdBRTopBand As Double
    Friend gdBLBottomBand As Double
    Friend gdBMidBottomBand As Double
    Friend gdBRBottomBand As Double
    Friend gdFBottomBand As Double
    Friend gdFLBottomBand As Double
    Friend gdFRBottomBand As Double
    Friend gsPreviousNav As String
    Friend gbSortAlphabet As Boolean
    Friend giNavFlag As Integer
    Friend gsHelpFlag As String

    Friend gbSetFrontNeck As Boolean
    Friend gbSetBackNeck As Boolean
    Friend gbSetFrontClosure As Boolean
    Friend gbSetBackClosure As Boolean
    Friend gbSetFrontDarts As Boolean
    Friend gbSetBackDarts As Boolean
    Friend gbSetCollars As Boolean
    Friend gbSetHemShape As Boolean
    Friend gbSetHemTreatment As Boolean
    Friend gbResetShoulderLength As Boolean
    ''' <summary>
    ''' Long is 64-bit in VB.NET, the same type as glToolID, glEHandle0 and the other handle fields
    ''' below, so handles can be copied between them without conversion.
    ''' </summary>
    Friend gTempEHandles() As Long
    Friend gbUpload As Boolean
    Friend gsReportName As String
    Friend gsReportDocLoad As String
    Friend gsReportDocSave As String
    Friend gbLandscapeMode As Boolean
    Friend gdCFLength As Double
    Friend gdCBLength As Double
    Friend gbShowUpdate As Boolean
    Friend gbShowQuickStart As Boolean
    Friend gbShowSystemMessage As Boolean
    Friend giSystemMessage As Integer
    Friend gdTummyAdjAngle As Double
    Friend gbShowCollections As Boolean
    Friend gsSendFlag As String
    Friend gbShowNotes As Boolean
    Friend gbFlap As Boolean
    ''' <summary>
    ''' Four Point2d values of the CADEngine.NET structure type, shared so that one routine can
    ''' leave points that a later routine reads.
    ''' </summary>
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d
    Friend gbStyleNameExists As Boolean
    Friend gbShowMovies As Boolean
    Friend gbShirtSleeve As Boolean
    Friend gbSaveStyle As Boolean
    Friend gbOpenStyle As Boolean
    Friend gbWildStyle As Boolean
    Friend gbPrintStyle As Boolean
    Friend gbOpenWithStyle As Boolean
    Friend gbOpenFromDesigner As Boolean
    Friend gsOpenStyleName As String
    Friend gsFooter As String
    Friend gdpRollLineTop As Point2d
    Friend gbShoulderEase As Boolean
    Friend gbShoulderGathers As Boolean

    Friend giGlossaryStepCounter As Integer
    Friend gsPatternNames() As String
    Friend gbShowAllGlossaryEntries As Boolean
    Friend gbShowAllHandbookEntries As Boolean
    Friend gbShowAllMeasuresEntries As Boolean

    Friend gdWristCir As Double
    Friend gdSideseam As Double
    Friend gdShWrist As Double
    Friend gdThighCir As Double
    Friend gdCrotchDepth As Double
    Friend gdFSlope As Double
    Friend gdBSlope As Double
    Friend gdObjLength As Double

    ''' <summary>
    ''' Form names are held as plain strings, for example "frmWelcome" or "frmSave". GarmentToolbars
    ''' copies gsFormFlag into gsPrevFormLoadedFlag before every switch, so the compiler never
    ''' checks these names.
    ''' </summary>
    Friend gsFormFlag As String
    Friend gsPrevFormLoadedFlag As String
    Friend gbHideForm As Boolean
    Friend gbOpenChart As Boolean
    Friend gbReprint As Boolean

    ''' <summary>
    ''' giGarmentType is compared with ModType members; under Option Strict Off the Integer and the
    ''' enum compare directly. GarmentToolbars treats ModType.glLFL (value 9) specially: it skips
    ''' the sleeve check and exports only the front image.
    ''' </summary>
    Friend giGarmentType As Integer
    Friend giTempGarmentType As Integer

    Friend gbInternetConnection As Boolean
    ''' <summary>
    ''' When gbRetailMode is False, GarmentToolbars refuses to save and shows a message. When
    ''' gbReleaseMode is False, the window zoom is also applied to both the front and back drawing
    ''' controls.
    ''' </summary>
    Friend gbRetailMode As Boolean
    Friend gbReleaseMode As Boolean

    Friend giModuleFlag As Integer

    Friend gbShowHelp As Boolean
    Friend gbPrint As Boolean
    Friend gbShowAllClients As Boolean

    ''' <summary>
    ''' Both references are Nothing until assigned. GarmentToolbars calls ZoomAllTool on them for
    ''' every tbZoomAll click, so they must be set before that button can be used.
    ''' </summary>
    Friend gsDrawFrontCAD As CADControl
    Friend gsDrawBackCAD As CADControl

    Friend giLoadChart As Integer
    Friend giPrintMarks As Integer
    Friend giPrintSettings As Integer

    Friend gsUpdateSetting As String
    Friend gbSaveClickedFlag As Boolean
    Friend gsPathName As String
    Friend gsFileName As String
    Friend gsErrMsg As String
    Friend gsPieceName As String
    Friend gdWildCutAngle As Double
    Friend gbTorsoFile As Boolean
    Friend gbCollarFile As Boolean
    Friend gbSleeveFile As Boolean
    Friend gbLowerFile As Boolean
    Friend gbFacingFile As Boolean
    Friend gbPocketFile As Boolean
    Friend gbStyleSaved As Boolean
    Friend gbPatternsSaved As Boolean

    Friend giClientCount As Integer
    Friend giClientCounter As Integer
    Friend gsImportLastName() As String
    Friend gsImportFirstName() As String
    ''' <summary>
    ''' Despite its prefix this field is a String, so any date stored in it is kept as text and is
    ''' not parsed here.
    ''' </summary>
    Friend gdDateEntered As String

    Friend gbLoadCatalogStyle As Boolean
    Friend gbLoadStyle As Boolean
    Friend gbCalcMeasures As Boolean
    Friend giMeasIndex As Integer
    Friend giPrintSaveFlag As Integer
    Friend giShowWelcomeFlag As Integer
    Friend giMovieFlag As Integer
    Friend gbArmholeFlag As Boolean
    Friend gbNeckFlag As Boolean

    Friend gbCrotchToolFlag As Boolean
    Friend giComponentFlag As Integer
    Friend giTempComponentFlag As Integer
    Friend giTextChangeFlag As Integer
    Friend gbChartLoadedFlag As Boolean

    Friend gbFlareCf As Boolean
    Friend gbBackShoulderDart As Boolean
    Friend gbLengthChanged As Boolean

    Friend giArmPieceType As Integer
    Friend giNeckPieceType As Integer
    Friend giPantPieceType As Integer
    Friend giFBodySide As Integer
    Friend giBBodySide As Integer
    Friend gbFullScreenFlag As Boolean

    Friend gbAsymmetry As Boolean
    Friend gbComboFacing As Boolean

    Friend gdFrontChest As Double
    Friend gdBackChest As Double
    Friend gdFrontHip As Double
    Friend gdBackHip As Double
    Friend gdFrontWaist As Double
    Friend gdBackWaist As Double
    Friend gdFKneeWidth As Double
    Friend gdBKneeWidth As Double
    Friend gdFYokeLength As Double
    Friend gdBYokeLength As Double
    Friend gdBicepWidth As Double
    Friend gdFCrotchLength As Double
    Friend gdBCrotchLength As Double
    Friend gdSleeveOverarmLength As Double
    Friend gdFWaistLength As Double
    Friend gdBWaistLength As Double
    Friend gdFinWrist As Double
    Friend gdFNeckLength As Double
    Friend gdBNeckLength As Double
    Friend gdSideButtonNeckLength As Double
    Friend gdFCapLength As Double
    Friend gdBCapLength As Double
    Friend gdFLegLength As Double
    Friend gdBLegLength As Double

    Friend gdTempLength As Double

    Friend gdCfl As Double
    Friend gdCbl As Double
    Friend gdCbIndent As Double

    Friend gbShelfBra As Boolean

    Friend gbSaveDefaults As Boolean
    Friend gbSaveSlopers As Boolean
    Friend gbSaveTops As Boolean
    Friend gbSaveDresses As Boolean
    Friend gbSaveJackets As Boolean
    Friend gbSaveJumpsuits As Boolean
    Friend gbSavePants As Boolean

    Friend gbSaveSheaths As Boolean
    Friend gbSaveSkirts As Boolean
    Friend gbSaveHistoric As Boolean
    Friend gbSaveSwimwear As Boolean
    Friend gbSaveInfants As Boolean
    Friend gbSaveToddlers As Boolean
    Friend gbSaveFoundation As Boolean
    Friend gbSaveActivewear As Boolean

    Friend gbInfantChart As Boolean
    Friend gbToddlerChart As Boolean
    Friend gbChildChart As Boolean
    Friend gbDollsChart As Boolean

    Friend gbToddlerStyleChanged As Boolean
    Friend gbInfantStyleChanged As Boolean


    ''' <summary>
    ''' Named drafting points kept at module level, so a value set while one piece is drafted
    ''' persists until it is overwritten. Any routine that reads one must run after the routine that
    ''' sets it.
    ''' </summary>
    Friend gdpFacingFShldPt As Point2d
    Friend gdpNeckTop As Point2d
    Friend gdpNeckBottom As Point2d
    Friend gdpCfNeckPt As Point2d
    Friend gdpCenterTop As Point2d
    Friend gdpCenterBottom As Point2d
    Friend gdpSideTop As Point2d
    Friend gdpSideBottom As Point2d
    Friend gdpRightDartInt1 As Point2d
    Friend gdpLeftDartInt1 As Point2d
    Friend gdpRightDartInt2 As Point2d
    Friend gdpLeftDartInt2 As Point2d
    Friend gdpFSkirtDartPtHemInt As Point2d
    Friend gdpBSkirtDartPtHemInt As Point2d
    Friend gdpCfHem As Point2d
    Friend gdpCbHem As Point2d
    Friend gdpFSideHem As Point2d
    Friend gdpBSideHem As Point2d
    Friend gdpCbNeck As Point2d
    Friend gdpBDartMidNeck As Point2d
    Friend gdpMidFSideWaist As Point2d
    Friend gdpMidBSideWaist As Point2d
    Friend gdpMidCbWaist As Point2d
    Friend gdpFSideWaist As Point2d
    Friend gdpBSideWaist As Point2d
    Friend gdpCfWaistPt As Point2d
    Friend gdpCbWaistPt As Point2d
    Friend gdpDrapedFNeckPt As Point2d
    Friend gdpLeftBackDt As Point2d
    Friend gdpRightBackDt As Point2d
    Friend gdpFShldPt As Point2d
    Friend gdpBShldPt As Point2d
    Friend gdpBShoulderDtPt As Point2d
    Friend gdpCfPleatAtNeck As Point2d
    Friend gdpCbPleatAtNeck As Point2d
    Friend gdpMidFNeckPt As Point2d
    Friend gdpMidFCenterPt As Point2d
    Friend gdpFNeckPt As Point2d
    Friend gdpBNeckPt As Point2d
    Friend gdpEmpireFRDart As Point2d
    Friend gdpEmpireFLDart As Point2d
    Friend gdpEmpireBRDart As Point2d
    Friend gdpEmpireBLDart As Point2d
    Friend gdpEmpireFSideWaist As Point2d
    Friend gdpEmpireBSideWaist As Point2d
    ''' <summary>
    ''' An Integer among Double measurements: under Option Strict Off, assigning a Double here
    ''' rounds to the nearest whole number, with halves going to the even value, for example 2.5
    ''' becomes 2. giInseam behaves the same way.
    ''' </summary>
    Friend giStretchFactor As Integer
    Friend gdFSideseamLength As Double
    Friend gdEmpireSideLength As Double
    Friend gdFLowerSideLength As Double
    Friend gdEmpireFWaistLength As Double
    Friend gdEmpireBWaistLength As Double
    Friend gdEmpireSideseamLength As Double
    Friend gdEmpireBSideWaistLength As Double
    Friend gdEmpireFWaistLen As Double
    Friend gdEmpireBWaistLen As Double
    Friend gdEmpireFDartWidth As Double
    Friend gdEmpireBDartWidth As Double
    Friend gdBodyWidth As Double
    Friend gdDesignEase As Double
    Friend gdFStWaistLen As Double
    Friend gdBStWaistLen As Double
    Friend gdFHemlineExt As Double
    Friend gdBHemlineExt As Double
    Friend gbFDartHemInt As Boolean
    Friend gbBDartHemInt As Boolean
    Friend gdHemLength As Double
    Friend gdFHemline As Double
    Friend gdBHemline As Double
    Friend gdpFFlareAtHem As Point2d
    Friend gdpBFlareAtHem As Point2d
    Friend gdFacingLength As Double
    Friend gdFacingWidth As Double
    Friend gdBeltLength As Double
    Friend gdDartLength As Double
    Friend gdFCapDiff As Double
    Friend gdBCapDiff As Double
    Friend gdCapDiff As Double
    Friend gdBicepArmDrop As Double
    Friend gdCapIncrement As Double
    Friend gbCapEase As Boolean
    Friend gdF2DartPosition As Double
    Friend gdB2DartPosition As Double
    Friend gdDF2DartPosition As Double
    Friend gdDB2DartPosition As Double
    Friend gdF3DartPosition As Double
    Friend gdB3DartPosition As Double
    Friend gdDF3DartPosition As Double
    Friend gdDB3DartPosition As Double
    Friend gdpNotchPt1 As Point2d
    Friend gdpNotchPt2 As Point2d
    Friend gdpNotchPt3 As Point2d
    Friend gdFShLth As Double
    Friend gdBShldDiff As Double
    Friend gdStartButton As Double
    Friend gdBStartButton As Double
    Friend gdFinCFLength As Double
    Friend gdFinCBLength As Double
    Friend gdFCrotch As Double
    Friend gdBCrotch As Double
    Friend gdYokeLength As Double
    Friend gdYokeJeansWaist As Double
    Friend gdGussetLength As Double
    Friend gdRuffleLength As Double
    Friend gdPantSsLength As Double
    Friend giInseam As Integer
    Friend gdpFArmscyeInt As Point2d
    Friend gdpBArmscyeInt As Point2d
    Friend gdFBodArcLen As Double
    Friend gdBBodArcLen As Double
    Friend gdBRaglanUpperLength As Double
    Friend gdBRaglanLowerLength As Double
    Friend gdFRaglanUpperLength As Double
    Friend gdFRaglanLowerLength As Double
    Friend gdRaglanBNeckLength As Double
    Friend gdRaglanFNeckLength As Double
    Friend gdpRaglanFMidNeck As Point2d
    Friend gdpRaglanFMidNeck2 As Point2d
    Friend gdpRaglanBMidNeck As Point2d
    Friend gdpRaglanBMidNeck2 As Point2d
    Friend gdpBArmDepth As Point2d
    Friend gdpBLowerArm As Point2d
    Friend gdpBMidArm As Point2d
    Friend gdpBMidChest As Point2d
    Friend gdpFArmDepth As Point2d
    Friend gdpFLowerArm As Point2d
    Friend gdpFMidArm As Point2d
    Friend gdpFMidChest As Point2d
    Friend gdBLowerArmLength As Double
    Friend gdFLowerArmLength As Double
    Friend gdFUpperArmLength As Double
    Friend gdBUpperArmLength As Double
    Friend gdpLBNeckPt As Point2d
    Friend gdpLBShoulderPt As Point2d
    Friend gdpLBArmDepth As Point2d
    Friend gdpLBSideWaist As Point2d
    Friend gdFArmLength As Double
    Friend gdBArmLength As Double
    Friend gdBArmTop As Double
    Friend gdFArmTop As Double
    Friend gdBArmBot As Double
    Friend gdFArmBot As Double
    Friend gdFArmLine As Double
    Friend gdBArmLine As Double
    Friend gdSloperXOffset As Double
    Friend gdSloperYOffset As Double
    Friend gdSktSloperYOffset As Double
    Friend gdSloperFArmLength As Double
    Friend gdSloperBArmLength As Double
    Friend gdSloperBArmTop As Double
    Friend gdSloperFArmTop As Double
    Friend gdSloperBArmBot As Double
    Friend gdSloperFArmBot As Double
    Friend gdSloperFArmLine As Double
    Friend gdSloperBArmLine As Double
    Friend gdSleeveSloperXOffset As Double
    Friend gdSleeveSloperYOffset As Double
    Friend gdSloperBodyWidth As Double
    Friend gdBackXOffset As Double
    Friend gdSideBackXOffset As Double
    Friend gdpFMidNeck As Point2d
    Friend gdpBMidNeck As Point2d
    Friend gdpInt1 As Point2d
    Friend gdSideFrontXOffset As Double
    Friend gbFBSplit As Boolean
    Friend gdFInseamLen As Double
    Friend gbConstPoints As Boolean
    Friend glToolID As Long
    Friend glCurrUserTool As Long
    Friend glPrevUserTool As Long
    Friend glEHandle0 As Long
    ''' <summary>
    ''' These fields lack the g prefix but are still Friend module fields, shared assembly-wide like
    ''' every other field here.
    ''' </summary>
    Friend dpMin As Point2d
    Friend dpMax As Point2d
    Friend PlacePoint As Point2d
    Friend giOptClickedFlag As Integer
    Friend SidePanelFlag As Integer
    ''' <summary>
    ''' The control the zoom tools act on. GarmentToolbars points it at frmFullScreen.CADAll when
    ''' full screen opens, and only after saving the previous control's drawing to Temp.pat.
    ''' </summary>
    Friend gActiveCAD As CADControl
    Friend intMsgReturn As Integer
    ''' <summary>
    ''' These two are the only Booleans initialized to True; every other Boolean in the module
    ''' starts False.
    ''' </summary>
    Friend gbPrintImages As Boolean = True
    Friend gbSeparatePieces As Boolean = True
    ''' <summary>
    ''' Computed once at initialization by DEG2RAD from 90.0# and 45.0#, where # is the Double type
    ''' character. Because these are fields and not Const, any code can reassign them.
    ''' </summary>
    Friend gdRAngle As Double = DEG2RAD(90.0#)
    Friend gd45Angle As Double = DEG2RAD(45.0#)
    ''' <summary>
    ''' A VB array size is its upper bound, so (21) gives 22 slots indexed 0 to 21 in each
    ''' recent-files list.
    ''' </summary>
    Friend gsPERecentFiles(21) As String
    Friend gsYCRecentFiles(21) As String
    Friend giBodyType As Integer
    ''' <summary>
    ''' The bounds 4 and 3 give 5 and 4 Boolean slots, all False at start.
    ''' </summary>
    Friend gbUpdateStylePhoto(4) As Boolean
    Friend gbUpdateMeasPhoto(3) As Boolean
    ''' <summary>
    ''' Bound 22 gives 23 Doubles, indexed 0 to 22 and all 0.0 until filled.
    ''' </summary>
    Friend gdClientMeasures(22) As Double
    ''' <summary>
    ''' Despite its prefix this array holds Strings, 21 of them, indexed 0 to 20, each Nothing at
    ''' start.
    ''' </summary>
    Friend giNavigation(20) As String
    ''' <summary>
    ''' Each member after glSys = 0 takes the next implicit value: glPDS 1, glMTF 2, glGRD 3,
    ''' glVELROVEX 4, glCYVERA 5, glVELSANIA 6, glBLB 7, glFENTEVEX 8, glLFL 9, glLYT 10, glFG 11.
    ''' Inserting a member mid-list shifts every later value and changes what integers such as
    ''' giGarmentType match.
    ''' </summary>
    Public Enum ModType
        glSys = 0
        glPDS
        glMTF
        glGRD
        glVELROVEX
        glCYVERA
        glVELSANIA
        glBLB
        glFENTEVEX
        glLFL
        glLYT
        glFG
    End Enum

End Module
