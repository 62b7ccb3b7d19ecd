' Holds the application-wide state that the other modules share instead of passing arguments:
' module kinds, database connection strings, file paths, CAD handles and counters, and flags that
' steer forms and tools. Because everything lives in one module, every routine in the project
' reads and writes the same copies. A value left by one routine is what the next one sees. Some
' fields are computed from others when the module initializes, which ties their declaration order
' together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports System.Drawing.Printing
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports System.Data.SqlServerCe
Imports CADEngine.NET
Module modGlobals
    ''' <summary>
    ''' Identifies the program's modules. Members take the values 0 to 11 in declared order, so
    ''' inserting one shifts the number of every member after it.
    ''' </summary>
    Public Enum ModType
        glSys   'system   'changed because Trial was changed to Sys 11/28/11
        glPDS   'pattern design system
        glMTF   'made to fit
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
    ''' Connection string for the styles database. modGradeCGRStyles builds its connection from it
    ''' once, so it must hold its value before that module is first used.
    ''' </summary>
    Friend gsStylesData As String
    Friend gsLibStylesData As String
    Friend gsGradingData As String
    Friend gsSpecsData As String
    Friend gsMaterialsData As String
    Friend gsSpecTemplatesData As String
    Friend ClientX As Double()
    Friend ClientY As Double()
    Friend BaseX As Double()
    Friend BaseY As Double()
    ''' <summary>
    ''' VB array bounds are upper bounds, so (10, 10) gives 11 by 11 elements, indices 0 to 10 in
    ''' each dimension; the other fixed arrays here follow the same rule.
    ''' </summary>
    Friend gdPointXArray(10, 10) As Double
    Friend gdPointYArray(10, 10) As Double
    Friend gbUpdateMeasPhoto(3) As Boolean
    Friend gsClientNames(10) As String
    Friend giPointsDone(10, 10) As Integer
    Friend gsPatternLabels(10) As String
    Friend gbPrintImages As Boolean
    Friend gsCurrCulture As String
    Friend gbResetDividerColor As Boolean
    Friend gbResetArrowColor As Boolean
    ''' <summary>
    ''' Taken from the executable's folder when the module initializes; gsReprintsPath below is
    ''' built from it.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    Friend gbPrintDoc As Boolean
    ''' <summary>
    ''' Extension of the chart database files, the SQL Server Compact file type opened through
    ''' System.Data.SqlServerCe.
    ''' </summary>
    Friend gsChartsExt As String = ".sdf"
    Friend gsFormFlag As String = ""
    Friend gbChartLoadedFlag As Boolean = False
    Friend gbInternetConnection As Boolean = False
    ''' <summary>
    ''' Module fields initialize in declaration order, so this concatenation sees gsSystemPath
    ''' already set. Placed above gsSystemPath it would yield only the relative part,
    ''' "\Contents\Reprints\MTF\".
    ''' </summary>
    Friend gsReprintsPath As String = gsSystemPath & "\Contents\Reprints\MTF\"
    Friend giEditSizeLayer As Integer
    Friend gbShowBorders As Boolean
    Friend gsPrevFormLoadedFlag As String
    Friend gsReportDocSave As String
    Friend gsReportDocLoad As String
    Friend gdpP1 As Point2d
    Friend gTempEHandles() As Long
    Friend gsHelpFlag As String
    Friend gsSendFlag As String
    Friend gsReportName As String
    Friend gsFooter As String
    Friend gbShowAllMeasuresEntries As Boolean
    Friend giGlossaryStepCounter As Integer
    Friend giOptClickedFlag As Integer
    Friend giSideFlag As Integer
    Friend giTagFrameFlag As Integer
    Friend giNextFlag As Integer
    Friend gbAttach As Boolean
    Friend gbNext As Boolean
    Friend gbSkip As Boolean
    Friend gbGrade As Boolean
    Friend gbLabels As Boolean
    Friend gsSaveFile As String
    Friend gbDeleteCharts As Boolean

    Friend gsBaseSizeName As String
    Friend giClientCount As Integer
    Friend giBatchType As Integer
    Friend gbAddLabels As Boolean
    Friend giClientCounter As Integer
    Friend gbUseLineTypes As Boolean
    Public gbPatternSelected() As Boolean
    Public gbClientNameFlag As Boolean
    Friend giLabelCount As Integer
    Friend gbIncludePieceNames As Boolean
    Friend gdpP0 As Point2d
    Friend glToolID As Long
    Friend glCurrUserTool As Long
    Friend giEditPieceNum As Integer
    Friend sTextString() As String
    Friend giNumPoints As Integer
    ''' <summary>
    ''' Number of entries of glTempHandle that GradeCGRPattern walks; it is set from GetCGRCounter
    ''' at the start of each grading pass.
    ''' </summary>
    Friend giEntityCount As Integer
    Friend giPointCounter As Integer
    ''' <summary>
    ''' Entity handles that GradeCGRPattern grades, read from index 0 up to giEntityCount - 1.
    ''' </summary>
    Friend glTempHandle() As Long
    Friend glTempEHandles() As Long
    Friend glSelectedHandles() As Long
    Friend giNumTextObjects As Integer
    Friend SidePanelFlag As Integer
    Friend giTagFlag As Integer
    Friend glChangeTags() As Long
    Friend giTagsSaved As Integer
    Friend giOpenSaved As Integer
    Friend glPieceTags() As Long
    Friend giMeasureType As Integer
    Friend gdpFirstPoint As Point2d
    Friend XCoor() As Double
    Friend YCoor() As Double
    Friend dpMin As Point2d
    Friend dpMax As Point2d
    Friend glEntityType As Long
    Friend PlacePoint As Point2d
    Friend glRuleNum As Integer
    Friend giPointCountFlag As Integer
    Friend giChangeTagFlag As Integer
    Friend giNewRuleNum As Integer
    Friend glWindowState As Integer
    Friend intMsgReturn As Integer
    Friend gbShowAllFiles As Boolean
    Friend gbShowAllStyles As Boolean
    Friend gbShowTagsDone As Boolean
    Friend gbShowNoTagsDone As Boolean
    Friend gbShowHelp As Boolean
    Friend giMeasIndex As Integer
    Friend gbCalcMeasures As Boolean
    Friend glEHandle0 As Long
    Friend gsErrMsg As String
    Friend glEHandle As Long
    ''' <summary>
    ''' Counts pieces graded so far. StartCGRGrade advances it after each piece, GradeCGRPattern
    ''' stamps new entities with it plus 10, and ShowGradeRules loops up to it.
    ''' </summary>
    Friend giPieceCounter As Integer
    Friend gsFileExt As String
    Friend gsFilePath As String
    Friend giPieceIndexDeleted As Integer
    Friend giPrevPieceNum As Integer
    Friend gsOldStyleNum As String
    Friend gsNewStyleNum As String
    Friend giChangeTagsDone As Integer
    Friend gbApply As Boolean
    Friend gbChange As Boolean
    Friend gbDelete As Boolean
    Friend gbSave As Boolean
    Friend giNumPiecesAdded As Integer
    ''' <summary>
    ''' CAD control that the grading routines read entities from and draw into; it must be assigned
    ''' before they run.
    ''' </summary>
    Friend gActiveCAD As CADControl
    Friend giShowStylesFlag As Integer
    Friend gsShowSeason As String
    Friend giWelcomeFlag As Integer
    Friend gdShowTo As Date
    Friend gdShowFrom As Date
    ''' <summary>
    ''' Set by StatusChanged from the license result, after a missing license ID or password has
    ''' forced it false. When false, the program shows the evaluation title.
    ''' </summary>
    Friend gbRetailMode As Boolean
    Friend gsSettingText As String
    Friend giFormFlag As Integer
    Friend gdDimLength As Double = 0
    Friend gdpScaleValues As New Point2d
    Friend gbUnAlignSelected As Boolean = False
    Friend glPrevAlignTool As Long = 0

    Friend gdPasteLength As Double = 0
    Friend glClickCount As Long = 0
    Friend gdPrevLocateDist As Double = 0
    Friend gdPrevOffsetDist As Double = 0
    Friend gbLandscapeMode As Boolean = False
    Friend gbShowMovies As Boolean = False
    Friend giPatternType As Integer = 0
'Add global for Ultraedit
    Friend glEWidth As Integer = 0

'Moved here from PDSGlobals 10/3/06
    Friend gbShowDocker As Boolean = False
    Friend giUndoLevel As Integer = 0
'Moved here from MTFGRDStyles 3/30/07
    Friend giRuleNum As Integer = 0
    Friend glCurrZoomTool As Long = 0
    Friend glPrevUserTool As Long = 0
    ''' <summary>
    ''' 26 entries, indices 0 to 25.
    ''' </summary>
    Friend glPrevUndoTool(25) As Long
    Friend gbSelectFlag As Boolean = False
    Friend giClickCount As Integer = 0
    Friend gbDockerSelect As Boolean = False
    Friend gdNTDist As Double = 0
    Friend gbConstPoints As Boolean = False

    Friend gdRAngle As Double = DEG2RAD(90) 'Rotation angle for shape creation

    ''' <summary>
    ''' 21 entries each, indices 0 to 20.
    ''' </summary>
    Friend ClientValues(20) As Double
    Friend BaseValues(20) As Double

    ''' <summary>
    ''' StartProgram sets this true on every start-up, so the False here only holds until then.
    ''' </summary>
    Friend gbReleaseMode As Boolean = False

    Friend giSettingsTab As Integer = 0

End Module
