' Holds the process-wide state that the program's forms and drafting code share: content paths
' relative to the install folder, interface and mode flags, navigation and recent-file lists, and
' many measurements, lengths and Point2d positions that one drafting step stores for another to
' read. Everything lives in a VB module, so each member is shared and the running program has a
' single copy of it. Any caller that writes a value therefore changes it for every later reader.
' Fields with initializers are set once, in declaration order, when the module is first touched;
' the rest start at their type defaults (False, 0 or Nothing) until some caller assigns them.
' Friend members are visible only inside this assembly, while Public ones can also be reached from
' outside it.
Option Explicit On

Imports System.ComponentModel
Imports CADEngine.NET

Module modLIBGlobals

#Region "Global Variables used in both Definition Studio and the Designer"
    ''***********************Global System Strings**********************************
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath

    ''' <summary>
    ''' The extension keeps its leading dot so it can be appended straight to a base name; for
    ''' example, a chart named Smith becomes Smith.sdf.
    ''' </summary>
    Friend gsChartsExt As String = ".sdf"
    Friend gsPhotosData As String
    Friend gsStylesData As String
    Friend gsLibStylesData As String
    Friend gsDesignerData As String
    Friend gsDrawingsPath As String
    Friend gsLanguageData As String

    Public gsFileExt As String
    Public gsFilePath As String
    Public giWelcomeFlag As Integer
    Public giBodySideXData As Integer
    Public gbResetDividerColor As Boolean
    Public gbShowBorders As Boolean
    Public gsCurrentNav As String


    Public gsSummariesData As String
    ''' <summary>
    ''' Module field initializers run top to bottom, so gsSystemPath is already set when this
    ''' concatenation reads it. If gsSystemPath were moved below this line it would still be Nothing
    ''' here, and the result would be only the relative suffix \Drawings\Collections\. The trailing
    ''' backslash lets a file name be appended directly.
    ''' </summary>
    Friend gsCollectionsStyles As String = gsSystemPath & "\Drawings\Collections\"
    Friend gsCollectionsHTML As String = gsSystemPath & "\Contents\HTML\collections.htm"
    Friend gsSummaryRTF As String = gsSystemPath & "\Contents\Summary\summary.docx"
    Friend gsDimensionsRTF As String = gsSystemPath & "\Contents\Summary\dimensions.docx"
    Friend gsDefaultsRTF As String = gsSystemPath & "\Contents\Summary\defaults.docx"
    ''' <summary>
    ''' Declared without a size, so it is Nothing until some caller ReDims or assigns it, and code
    ''' that reads it first must handle that.
    ''' </summary>
    Public gsCollectionList() As String
    Public gsCollection As String
    Public gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean
    ''' <summary>
    ''' No values are given, so the members count from zero in order: glSys is 0, glPDS is 1, and so
    ''' on up to glFG, which is 11 across twelve members. Inserting or reordering a member shifts
    ''' the value of every member after it.
    ''' </summary>
    Public Enum ModType
        glSys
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

    ''' <summary>
    ''' The two interface modes are plain Integer codes, 0 and 1, rather than an enum, so any
    ''' Integer can be compared against them without a cast.
    ''' </summary>
    Public Const giInterfaceClassic As Integer = 0
    Public Const giInterfaceDesigner As Integer = 1

    Friend gsDesignerImagesPath As String = gsSystemPath & "\Drawings\Designer\"
    Friend gsMeasChartHTML As String = gsSystemPath & "\Contents\HTML\Chart.htm"
    Friend gsReprintsPath As String
    Friend gbShowAllFiles As Boolean
    Friend gsPrintChartRTF As String
    Public iRecursiveCnt As Integer
    ''' <summary>
    ''' Captured once at module initialization from My.Computer.Info.OSFullName and not refreshed
    ''' afterwards.
    ''' </summary>
    Public gsWinVer As String = My.Computer.Info.OSFullName
    Friend gbCommaSep As Boolean
    Friend gbUseUSCulture As Boolean
    Friend giMenuFlag As Integer
    ''' <summary>
    ''' VB array bounds are upper indexes, not lengths: (4) gives five flags with indexes 0 to 4,
    ''' and the next line gives four flags with indexes 0 to 3.
    ''' </summary>
    Friend gbUpdateStylePhoto(4) As Boolean
    Friend gbUpdateMeasPhoto(3) As Boolean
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

    'Used with Glossary
    Public giNavFlag As Integer
    ''' <summary>
    ''' Twenty-one slots with indexes 0 through 20, all Nothing until they are filled.
    ''' </summary>
    Public giNavigation(20) As String
    Public gsHelpFlag As String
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
    ''' An unsized array of Long, which is a 64-bit integer in VB.NET; it stays Nothing until it is
    ''' allocated.
    ''' </summary>
    Friend gTempEHandles() As Long
    Friend gbUpload As Boolean
    Friend gsReportName As String
    Friend gsReportDocLoad As String            'Reporting tools 07/16/2023
    Friend gsReportDocSave As String            'Reporting tools 07/16/2023
    Friend gbLandscapeMode As Boolean
    Friend gdCFLength As Double
    Friend gdCBLength As Double
    Friend gbShowUpdate As Boolean
    Friend gbShowQuickStart As Boolean
    ''' <summary>
    ''' Each recent-files list has 22 slots with indexes 0 to 21, because the declared number is the
    ''' upper bound.
    ''' </summary>
    Friend gsPERecentFiles(21) As String
    Friend gsYCRecentFiles(21) As String
    Friend gbShowSystemMessage As Boolean
    Friend giSystemMessage As Integer
    Friend gdTummyAdjAngle As Double
    Friend gbShowCollections As Boolean
    Friend gsSendFlag As String
    Friend gbShowNotes As Boolean
    Public gbFlap As Boolean
    ''' <summary>
    ''' None of these Point2d fields is set in this module, so anything that reads them must run
    ''' after whichever routine stores them.
    ''' </summary>
    Public gdpP0 As Point2d
    Public gdpP1 As Point2d
    Public gdpP2 As Point2d
    Public gdpP3 As Point2d
    Public gbStyleNameExists As Boolean
    Public gbShowMovies As Boolean
    ''***********************Global Style Properties********************************
    Friend gbShirtSleeve As Boolean
    Friend gbSaveStyle As Boolean
    Friend gbOpenStyle As Boolean
    Friend gbWildStyle As Boolean
    Friend gbPrintStyle As Boolean
    Friend gbOpenWithStyle As Boolean
    Friend gbOpenFromDesigner As Boolean

    Friend gsOpenStyleName As String
    Public gsFooter As String

    ''ShirtClosure
    Public gdpRollLineTop As Point2d
    Public gbShoulderEase As Boolean
    Public gbShoulderGathers As Boolean

    ''*********************Glossary variables used with Definition Studio******************
    Public giGlossaryStepCounter As Integer
    Public gsPatternNames() As String
    Public gbShowAllGlossaryEntries As Boolean  'used with frmGlossary
    Public gbShowAllHandbookEntries As Boolean  'used with frmHandbook
    Public gbShowAllMeasuresEntries As Boolean  'used with frmMeasurementNotes
    ''' <summary>
    ''' Starts True, unlike most Booleans here, which start False.
    ''' </summary>
    Public gbPrintImages As Boolean = True

''*********************Hem2 Module************************************
    Friend gdWristCir As Double
    Friend gdSideseam As Double
    Friend gdShWrist As Double
    Friend gdThighCir As Double
    Friend gdCrotchDepth As Double
    Friend gdFSlope As Double
    Friend gdBSlope As Double
    Friend gdObjLength As Double

    ''' <summary>
    ''' In GarmentToolbars these two hold form names as strings. gsFormFlag names the form about to
    ''' be shown, and gsPrevFormLoadedFlag receives the outgoing name just before it is overwritten.
    ''' </summary>
    Friend gsFormFlag As String
    Friend gsPrevFormLoadedFlag As String
    Public gbHideForm As Boolean
    Friend gbOpenChart As Boolean
    Friend gbReprint As Boolean
    ''' <summary>
    ''' GarmentToolbars treats the value 9 specially: it skips the sleeve check for both save and
    ''' print, and renders only the front image when printing.
    ''' </summary>
    Friend giGarmentType As Integer
    Public giTempGarmentType As Integer
    Friend gbInternetConnection As Boolean
    ''' <summary>
    ''' GarmentToolbars refuses to save patterns while this is False and shows an evaluation-mode
    ''' message instead.
    ''' </summary>
    Public gbRetailMode As Boolean
    ''' <summary>
    ''' While this is False, the zoom-window button in GarmentToolbars also starts the window tool
    ''' on the front and back drawing controls, not only on the active one.
    ''' </summary>
    Public gbReleaseMode As Boolean
    ''' <summary>
    ''' Also starts True, so separate pieces are on by default until a caller clears it.
    ''' </summary>
    Public gbSeparatePieces As Boolean = True
    Public giModuleFlag As Integer
    Public gbShowHelp As Boolean
    Public gbPrint As Boolean
    Public gbShowAllClients As Boolean

    ''' <summary>
    ''' The front and back drawing controls, which GarmentToolbars zooms along with gActiveCAD. They
    ''' start as Nothing and must be assigned before any toolbar zoom runs.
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
    ''' <summary>
    ''' Both angles are computed once, by calling Deg2Rad while the module initializes. Deg2Rad must
    ''' therefore be callable at that point, and any failure in it would surface on the first use of
    ''' the module.
    ''' </summary>
    Friend gdRAngle As Double = Deg2Rad(90)
    Friend gd45Angle As Double = Deg2Rad(45)
    Friend gdWildCutAngle As Double
    Public gbTorsoFile As Boolean
    Public gbCollarFile As Boolean
    Public gbSleeveFile As Boolean
    Public gbLowerFile As Boolean
    Public gbFacingFile As Boolean
    Public gbPocketFile As Boolean
    Public gbStyleSaved As Boolean
    Public gbPatternsSaved As Boolean
    Public giClientCount As Integer
    Public giClientCounter As Integer
    Public gsImportLastName() As String
    Public gsImportFirstName() As String
    Public gdDateEntered As String
    ''' <summary>
    ''' Twenty-three measurement slots with indexes 0 to 22, all starting at 0.
    ''' </summary>
    Public gdClientMeasures(22) As Double
    Public gbLoadCatalogStyle As Boolean
    Public gbLoadStyle As Boolean
    Public gbCalcMeasures As Boolean
    Public giMeasIndex As Integer
    Public giPrintSaveFlag As Integer
    Public giShowWelcomeFlag As Integer
    Public giMovieFlag As Integer
    Public gbArmholeFlag As Boolean
    Public gbNeckFlag As Boolean
    Public gbCrotchToolFlag As Boolean
    Public giComponentFlag As Integer
    Public giTempComponentFlag As Integer
    Public giTextChangeFlag As Integer
    Public gbChartLoadedFlag As Boolean

    Public gbFlareCf As Boolean
    Public gbBackShoulderDart As Boolean
    Public gbLengthChanged As Boolean
    Public giArmPieceType As Integer
    Public giNeckPieceType As Integer
    Public giPantPieceType As Integer
    Public giFBodySide As Integer
    Public giBBodySide As Integer
    ''' <summary>
    ''' GarmentToolbars sets this True on entering full screen. While it is True, toggling the
    ''' overlay rebuilds the pattern files and reopens the style instead of refreshing the style
    ''' options.
    ''' </summary>
    Public gbFullScreenFlag As Boolean
    Public gbAsymmetry As Boolean
    Public gbComboFacing As Boolean

    Public gdFrontChest As Double
    Public gdBackChest As Double
    Public gdFrontHip As Double
    Public gdBackHip As Double
    Public gdFrontWaist As Double
    Public gdBackWaist As Double
    Public gdFKneeWidth As Double
    Public gdBKneeWidth As Double
    Public gdFYokeLength As Double
    Public gdBYokeLength As Double
    Public gdBicepWidth As Double
    '06/17/2005
    Public gdFCrotchLength As Double
    Public gdBCrotchLength As Double
    Public gdSleeveOverarmLength As Double
    Public gdFWaistLength As Double
    Public gdBWaistLength As Double
    Public gdFinWrist As Double
    Public gdFNeckLength As Double
    Public gdBNeckLength As Double
    Public gdSideButtonNeckLength As Double
    Public gdFCapLength As Double
    Public gdBCapLength As Double
    Public gdFLegLength As Double
    Public gdBLegLength As Double
    Public gdTempLength As Double
    Public gdCfl As Double
    Public gdCbl As Double
    Public gdCbIndent As Double
    Public gbShelfBra As Boolean

    'Save Pattern to Database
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
    Public gdDesignEase As Double

    Public gdFStWaistLen As Double
    Public gdBStWaistLen As Double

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
    Public gdpNotchPt1 As Point2d
    Public gdpNotchPt2 As Point2d
    Public gdpNotchPt3 As Point2d
    Public gdFShLth As Double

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
    Public giInseam As Integer

    Public gdpFArmscyeInt As Point2d
    Public gdpBArmscyeInt As Point2d
    Public gdFBodArcLen As Double
    Public gdBBodArcLen As Double


    Public gdBRaglanUpperLength As Double
    Public gdBRaglanLowerLength As Double
    Public gdFRaglanUpperLength As Double
    Public gdFRaglanLowerLength As Double
    Public gdRaglanBNeckLength As Double
    Public gdRaglanFNeckLength As Double

    Public gdpRaglanFMidNeck As Point2d
    Public gdpRaglanFMidNeck2 As Point2d
    Public gdpRaglanBMidNeck As Point2d
    Public gdpRaglanBMidNeck2 As Point2d

    Public gdpBArmDepth As Point2d
    Public gdpBLowerArm As Point2d
    Public gdpBMidArm As Point2d
    Public gdpBMidChest As Point2d

    Public gdpFArmDepth As Point2d
    Public gdpFLowerArm As Point2d
    Public gdpFMidArm As Point2d
    Public gdpFMidChest As Point2d

    Public gdBLowerArmLength As Double
    Public gdFLowerArmLength As Double
    Public gdFUpperArmLength As Double
    Public gdBUpperArmLength As Double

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
    Public gdpInt1 As Point2d
    Friend gdSideFrontXOffset As Double
    Friend gbFBSplit As Boolean
    Friend gdFInseamLen As Double

    Friend gbConstPoints As Boolean
    ''' <summary>
    ''' Tool IDs and handles are Long, which is 64 bits in VB.NET, so values wider than an Integer
    ''' still fit.
    ''' </summary>
    Friend glToolID As Long
    Friend glCurrUserTool As Long
    Friend glPrevUserTool As Long
    Friend glEHandle0 As Long

    ''' <summary>
    ''' Extents and a placement point, with no initializer, like the other positions here.
    ''' </summary>
    Friend dpMin As Point2d
    Friend dpMax As Point2d
    Friend PlacePoint As Point2d
    Friend giOptClickedFlag As Integer
    Friend SidePanelFlag As Integer

    ''' <summary>
    ''' The control that toolbar commands act on. GarmentToolbars switches it to the full-screen
    ''' form's control only after that form is shown, so later zoom commands target the full-screen
    ''' view.
    ''' </summary>
    Friend gActiveCAD As CADControl
    Friend intMsgReturn As Integer
    Friend giBodyType As Integer
#End Region
End Module
