Module modGlobals
    ''' <summary>
    ''' This is the executable's folder and has no trailing separator.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    'WinVer property
    Friend gsWinVer As String = My.Computer.Info.OSFullName

    Friend gsStylesData As String = "" 'database path and name
    Friend gsLibStylesData As String = "" 'lib database path and name
    Friend gsGradingData As String = "" 'grading database path and name
    Friend gsSpecsData As String = "" 'specs database name
    Friend gsMaterialsData As String = "" 'materials database name
    Friend gsSpecTemplatesData As String = "" 'specs database name
    'Charts database name with extension
    Friend gsChartsExt As String = ".sdf"
    ''' <summary>
    ''' Module fields initialise in textual order, so gsSystemPath is already set here. For "C:\App"
    ''' this gives "C:\App\Contents\Reprints\LYT\". It is passed as the restore folder for both
    ''' printing and reprinting.
    ''' </summary>
    Friend gsReprintsPath As String = gsSystemPath & "\Contents\Reprints\LYT\"
    'form activation - used on welcome screen
    Friend gbReleaseMode As Boolean = False 'flag for being in retail version or eval
    Friend giWelcomeFlag As Integer = 0 'layout form is being loaded by welcome screen
    Friend gsReportDocSave As String = ""
    Friend gsReportDocLoad As String = ""
    Friend gsCurrCulture As String
    Friend giScaleDirection As Integer = 1

    Friend gbResetDividerColor As Boolean
    Friend gbResetArrowColor As Boolean
    Friend gbPrintImages As Boolean
    Friend gbPrintDoc As Boolean
    Friend gbShowBorders As Boolean
    Friend colGuideColor As Color
    Friend glGuideWidth As Long
    Friend giMeasIndex As Integer
    ''' <summary>
    ''' ExitProgram sets this to False when the user cancels closing.
    ''' </summary>
    Friend gbProgramClosing As Boolean
    ''' <summary>
    ''' ExitProgram sets this to True when the user cancels closing.
    ''' </summary>
    Friend gbCancelExit As Boolean
    Friend gsBackUpName As String
    ''' <summary>
    ''' SaveLayout and SaveAsDXF append the layout name directly, so this must end with a separator.
    ''' </summary>
    Friend gsFilePath As String
    'Print Form - application variables
    Friend gsCmdLine As String = ""
    Friend gbShowAllFiles As Boolean = False
    Friend gbLayAllPatterns As Boolean = False
    'form activation - sets of Yardage form
    'form activation = used on welcome screen
    Friend gsFormFlag As String = ""
    'member cost variables - for cost program
    'CheckCost flag for internet connection - uses with MtfCost
    Friend gbInternetConnection As Boolean = False
    'Standaqrd layout variables
    Friend gsReportName As String
    'Standaqrd layout variables
    Friend gsFooter As String
    'Help screen flag
    Friend gsHelpFlag As String = ""
    'bookmark variable
    'form activation - sets of Yardage form
    Friend gsPrevFormLoadedFlag As String = ""
    'layout screen orientation
    Friend gbLandscapeMode As Boolean = False
    Friend gbRotateOnPlace As Boolean = True
    Friend gbLayoutSet As Boolean = False
    'boolean for properties dialog for layout
    'set to true when layout is saved
    Friend gbLayoutSaved As Boolean = False
    ''' <summary>
    ''' ExitProgram asks about saving only when this is True and the drawing is not empty.
    ''' </summary>
    Friend gbDrawingHasChanged As Boolean = False
    'LeftButtonClick_ Menu  variables
    Friend gbShowDocker As Boolean = False
    Friend gbShowHelp As Boolean = False
    'right click menu variables
    'in edit screen
    Friend gbDockerSelect As Boolean = False
    'Screen setup variables
    'retail version success
    Friend gbRetailMode As Boolean = False
    Friend gbSelectFlag As Boolean = False
    'unalign pieces
    Friend gbUnAlignSelected As Boolean = False
    ''' <summary>
    ''' Upper bound 21 gives 22 entries, indexed 0 to 21.
    ''' </summary>
    Friend gsRecentFiles(21) As String
    ' undo() macro information
    Friend Enum CurrForm
        Setup = 1
        Learning = 2
        Edit = 3
    End Enum
    ''' <summary>
    ''' Upper bound 25 gives 26 entries.
    ''' </summary>
    Friend glPrevUndoTool(25) As Long
    Friend gdDimLength As Double = 0
    ''' <summary>
    ''' Saving or exporting resets this to 0, so edits made before a save cannot be undone.
    ''' </summary>
    Friend giUndoLevel As Integer = 0
    'Alignment tool variables
    Friend glPrevAlignTool As Long = 0
    Friend glClickCount As Long = 0
    'Counter for keeping tally of items selected
    Friend giEntityCount As Integer = 0
    'Snap tool global variable
    Friend glCurrSnapTool As Long = 0
    Friend glCurrZoomTool As Long = 0
    Friend glPrevUserTool As Long
    Friend glToolID As Long = 0
    Friend gdPrevLocateDist As Double = 0
    Friend gdPrevOffsetDist As Double = 0
    Friend gdNTDist As Double = 0
    Friend gdRAngle As Double = DEG2RAD(90)


    Friend glEHandle0 As Long = 0
    Friend glEHandle1 As Long = 0
    Friend glEHandle2 As Long = 0
    Friend glEHandle3 As Long = 0
    Friend glEHandle4 As Long = 0
    Public Enum ModType
        glSys = 0
        glPDS = 1
        glMTF = 2
        glGRD = 3
        glVELROVEX = 4
        glCYVERA = 5
        glVELSANIA = 6
        glBLB = 7
        glFENTEVEX = 8
        glLFL = 9
        glLYT = 10
        glFG = 11
    End Enum
    ''' <summary>
    ''' Every call in modFileTools goes through this control, so it must be assigned before any of
    ''' them runs.
    ''' </summary>
    Friend gActiveCAD As CADEngine.NET.CADControl
    Friend gDrawCAD As CADEngine.NET.CADControl
    ''' <summary>
    ''' 0 is the editing tool. Save, export, print and block creation return to it.
    ''' </summary>
    Friend glCurrUserTool As Long
    Friend gsPieceName As String
    Friend gsDrawingName As String
    Friend gbShowMovies As Boolean
    Friend gbRotateAllPatterns As Boolean
    ''' <summary>
    ''' This is copied from udtPrintInfo.StripePlaid each time a non-empty drawing is printed.
    ''' </summary>
    Friend gbShowStripePlaid As Boolean
    Friend gbOverride As Boolean
    Friend gdXGuide As Double
    Friend gdYGuide As Double
    Friend gTempEHandles() As Long
    Friend gdBodyWidth As Double
    Friend gdSideSeam As Double
    Friend gdHipDepth As Double
    Friend gdFCrotch As Double
    Friend gdBCrotch As Double
    Friend gdCrotchDepth As Double
    Friend gbSloperExists As Boolean
    Friend gbShowSloper As Boolean
    Friend gdBShldDiff As Double
    Friend gdCfDart As Double
    'flat pattern ' measurements
    Friend gdShWrist As Double
    Friend gbCustomInstalled As Boolean
    Friend gdKneeDepth As Double
    Friend gdpBShoulderDtPt As Point2d
    Friend gdpLeftDt As Point2d
    Friend gdpRightDt As Point2d
    Friend gdWristCir As Double
    Friend gdCfl As Double
    Friend gdCbl As Double
    Friend gdInseam As Double
    'flag for which module is
    'running this form
    Friend giProgramModule As Short
    'file extension for saving
    Friend giFileType As Short
    ''' <summary>
    ''' This is appended straight after the layout name, so it carries its own leading dot, as
    ''' gsChartsExt does.
    ''' </summary>
    Friend gsFileExt As String
    'alignment points
    Friend gdpAlignPt0 As Point2d
    Friend gdpAlignPt1 As Point2d
    Friend gdpAlignPt2 As Point2d
    Friend gdpAlignPt3 As Point2d
    'dimension id lines for the lining layout tool
    Friend gbConstPoints As Boolean
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d
    Friend gdpP4 As Point2d
    Friend intMsgReturn As Integer
End Module
