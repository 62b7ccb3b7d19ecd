' Holds the program-wide state shared by every module: the CAD control references,
' install-relative folder paths, mode flags, tool and undo bookkeeping, and scratch points and
' entity handles passed between routines. Other modules read and write these directly; for example
' StartProgram sets gbReleaseMode and gbInternetConnection, StatusChanged sets gbRetailMode, the
' grid routines set glCurrUserTool, and GetArcDataBP reads glEHandle0. The path fields are built
' from gsSystemPath by field initializers, which run in declaration order, so gsSystemPath must
' stay declared above every field that uses it or those paths would lose their folder prefix.
Imports CADEngine.NET

Module modGlobals
#Region "Public Variable Declarations"
    'Public/Script Variables
    Friend gActiveCAD As CADControl
    Friend gDrawCAD As CADControl
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    Friend gsMeasHelpHTML As String = gsSystemPath & "\Contents\HTML\Measures.htm"
    Friend gsChartsExt As String = ".sdf"
    Friend gsUndoPath As String = gsSystemPath & "\Contents\Undo\TempUndo"
    Friend gsReprintPath As String = gsSystemPath & "\Contents\Reprints\PDS\"
    Friend gsBackUpPath As String = gsSystemPath & "\Patterns\BackUp\"
    Friend gsStylesData As String 'Main structure includes this
    Friend gsLibStylesData As String
    Friend gsGradingData As String 'Main structure includes this
    Friend gsSpecsData As String 'Main structure includes this
    Friend gsMaterialsData As String 'Main structure includes this
    Friend gsSpecTemplatesData As String
    Friend gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean
    Friend gsFormFlag As String
    Friend gbReleaseMode As Boolean
    Friend gbRetailMode As Boolean
    Friend gsReportDocSave As String
    Friend gsReportDocLoad As String
    Friend gbMFDConvertFlag As Boolean
    Friend gbLandscapeMode As Boolean
    Friend gbMatchObject As Boolean
    Friend gbTraceMode As Boolean
    Friend gdPasteLength As Double
    Friend gbResetDividerColor As Boolean
    Friend gsFilePath As String
    Friend gbShowMovies As Boolean
    Friend gbPrintImages As Boolean
    Friend gbOldLayers As Boolean 'True= Sketches Finished Later, False=Sketches Finished First
    Friend gsDrawingName As String
    Friend gsCmdLine As String
    Friend gbProgramClosing As Boolean
    Friend gbCancelExit As Boolean
    Friend gbInternetConnection As Boolean
    'Dockers
    Friend gbShowDocker As Boolean
    Friend gbShowHelp As Boolean
    Friend gbDockerSelect As Boolean
    Friend gbShowAllFiles As Boolean
    'Selecting objects
    Friend gbSelectFlag As Boolean
    Friend gbUnAlignSelected As Boolean
    'Zoom info
    Friend gdpScaleValues As Point2d
    'Help
    Friend gsHelpFlag As String
    Friend giWelcomeFlag As Integer = 0
    Friend giMeasIndex As Integer = 0
    Friend gbShowAllMeasuresEntries As Boolean = True
    Friend gsFileExt As String = ChrW(39) 'Default Extension is " ' "
    ''' <summary>
    ''' Upper bound 21 gives 22 slots, indexes 0 through 21.
    ''' </summary>
    Friend gsRecentFiles(21) As String
    'Undo Level Globals
    Friend glToolID As Long = 0
    Friend glCurrUserTool As Long = 0
    Friend glPrevUserTool As Long = 0
    Friend glCurrSnapTool As Long = 0
    Friend glCurrZoomTool As Long = 0
    Friend glPrevAlignTool As Long = 0
    ''' <summary>
    ''' Upper bound 25 gives 26 saved tool IDs, indexes 0 through 25; giUndoLevel below starts at 0.
    ''' </summary>
    Friend glPrevUndoTool(25) As Long
    Friend giUndoLevel As Integer = 0
    Friend glClickCount As Integer = 0
    Friend gbConstPoints As Boolean = True
    Friend giEntityCount As Integer = 0 'this holds the total number of added objects for a form
    'general globals
    Friend gdRAngle As Double = DEG2RAD(90)
    Friend gd45Angle As Double = DEG2RAD(45)
    ''' <summary>
    ''' Scratch entity handles shared between routines; GetArcDataBP always reads glEHandle0, so
    ''' whatever last set it decides which arc that wrapper reports.
    ''' </summary>
    Friend glEHandle0 As Long = 0
    Friend glEHandle1 As Long = 0
    Friend glEHandle2 As Long = 0
    Friend glEHandle3 As Long = 0
    Friend glEHandle4 As Long = 0
    Friend gbDrawingHasChanged As Boolean
    Friend gdDimLength As Double
    Friend gdpAlignPt0 As Point2d
    Friend gdpAlignPt1 As Point2d
    Friend gdpAlignPt2 As Point2d
    Friend gdpAlignPt3 As Point2d
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d
    Friend gdpP4 As Point2d
    Friend gdPrevLocateDist As Double
    Friend gdPrevOffsetDist As Double
    Friend gdNTDist As Double
    ''' <summary>
    ''' No bounds are given, so the array is Nothing until some code ReDims it.
    ''' </summary>
    Friend gTempEHandles() As Long
    Friend intMsgReturn As Integer

#Region "HTML"
    Friend Sub GenerateSettingsHTML(ByVal sDictItem As String)
    End Sub
#End Region

#End Region
End Module
