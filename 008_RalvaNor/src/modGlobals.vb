' Holds program-wide state as Friend fields of one module, so the forms and routines of the
' assembly read and write the same values: folder paths, mode and request flags, CAD control
' references, stored points, tool identifiers and recent-file lists. Module field initializers run
' once, in the order written, before the module is first used. Paths derived from the application
' folder are therefore fixed at that moment, and later changes to gsSystemPath do not update them.
Option Explicit On
Imports DevExpress.XtraRichEdit
#Disable Warning CA2101
#Enable Warning CA2101
Imports DevExpress.XtraEditors
Imports CADEngine.NET
Imports System.Drawing.Imaging

Module modGlobals

    ''' <summary>
    ''' Members take consecutive values starting at zero, so glSys is 0 and glFG is 11. Inserting or
    ''' reordering members shifts every later value, which matters wherever these values are stored
    ''' or compared as integers.
    ''' </summary>
    Enum ModType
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

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWDrawingsPath As String = ""
    Friend gsMDrawingsPath As String = ""
    Friend gsCDrawingsPath As String = ""
    ''' <summary>
    ''' Built from gsSystemPath, which must stay declared above it or it would still be Nothing
    ''' here. With an application folder D this yields D\TechDrawings\BackUp\ with a trailing
    ''' separator, while gsUndoPath below ends without one, so names are appended to the two
    ''' differently.
    ''' </summary>
    Friend gsBackUpPath As String = gsSystemPath & "\TechDrawings\BackUp\"
    Friend gsUndoPath As String = gsSystemPath & "\Contents\Undo\TempUndo"
    Friend gbCancelExit As Boolean
    Friend gbTraceMode As Boolean
    Friend gbPrintDoc As Boolean
    Friend gbResetArrowColor As Boolean
    Friend gbPrintImages As Boolean
    Friend gbResetDividerColor As Boolean
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd.
    ''' </summary>
    Friend giNavigation() As String
    Friend gbShowQuickStart As Boolean
    Friend giWelcomeFlag As Integer = 0
    ''' <summary>
    ''' Read once when the module initializes and not refreshed afterwards.
    ''' </summary>
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    Friend gbUseUSCulture As Boolean = False
    Friend gbShowAllMeasuresEntries As Boolean = True
    Friend gdpP0 As Point2d
    Friend gdpP1 As Point2d
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d
    ''' <summary>
    ''' With no initializer this starts as Nothing rather than an empty string, as do
    ''' gsPrevFormLoadedFlag, gsErrMsg and gsDrawingName.
    ''' </summary>
    Friend gsFormFlag As String
    Friend gsPrevFormLoadedFlag As String
    Friend gsCurrentNav As String = ""
    Friend gsStylesData As String = ""
    Friend gsWDesignerData As String = ""
    Friend gsMDesignerData As String = ""
    Friend gsCDesignerData As String = ""
    Friend gsVDesignerData As String = ""
    Friend gsWDesignerImagesPath As String = ""
    Friend gsMDesignerImagesPath As String = ""
    Friend gsCDesignerImagesPath As String = ""
    Friend gsWImagesSavePath As String = ""
    Friend gsMImagesSavePath As String = ""
    Friend gsCImagesSavePath As String = ""
    Friend giTempGarmentType As Integer
    Friend gbMatchObject As Boolean = False
    Friend gbLandscapeMode As Boolean = False
    Friend gbInternetConnection As Boolean
    Friend gbRetailMode As Boolean
    Friend gbReleaseMode As Boolean
    Friend gbProgramClosing As Boolean = False
    Friend gbSortAlphabet As Boolean = False
    Friend gsPreviousNav As String = ""
    Friend giNavFlag As Integer = 0
    Friend gbOpenFromDesigner As Boolean = False
    Friend gbToddlerStyleChanged As Boolean = False
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' An upper bound of 21 gives 22 slots, indices 0 through 21; gsRecentFiles has the same size.
    ''' </summary>
    Friend gsPERecentFiles(21) As String
    Friend gsHelpFlag As String = ""
    Friend giMeasIndex As Integer = 0
    Friend gbShowMovies As Boolean = False
    Friend gbSaveStyle As Boolean = False
    Friend gbOpenStyle As Boolean = False
    Friend gbPrintStyle As Boolean = False
    Friend gsSaveFileName As String = ""
    Friend gbHideForm As Boolean = False
    ''' <summary>
    ''' These CADControl fields start as Nothing and refer to no control until one is assigned.
    ''' </summary>
    Friend gsDrawFrontCAD As CADControl
    Friend gsDrawBackCAD As CADControl
    Friend gActiveCAD As CADControl
    Friend gbOpenChart As Boolean = False
    Friend gbReprint As Boolean = False
    Friend giGarmentType As Integer = 0
    Friend giPrintMarks As Integer
    Friend giPrintSettings As Integer
    Friend gsErrMsg As String
    Friend gbLoadStyle As Boolean = False
    Friend intMsgReturn As Integer = 0
    Friend giShowWelcomeFlag As Integer
    Friend gsCmdLine As String = ""
    Friend gsRecentFiles(21) As String
    Friend glToolID As Long = 0
    Friend glEHandle0 As Long
    Friend glCurrUserTool As Long = 0
    Friend glPrevUserTool As Long = 0
    Friend glCurrSnapTool As Long = 0
    Friend glCurrZoomTool As Long = 0
    Friend glPrevAlignTool As Long = 0
    Friend gsDrawingName As String
    Friend gbShowDocker As Boolean = False
    Friend gbShowHelp As Boolean = False
    Friend gbDockerSelect As Boolean = False
    Friend gbShowAllFiles As Boolean = False
    Friend gbSelectFlag As Boolean = False
    Friend gDrawCAD As CADControl
    Friend gbDrawingHasChanged As Boolean = False
    Friend gdDimLength As Double = 0
    Friend gdpScaleValues As Point2d
    Friend gdpAlignPt0 As Point2d
    Friend gdpAlignPt1 As Point2d
    Friend gdpAlignPt2 As Point2d
    Friend gdpAlignPt3 As Point2d
    Friend giUndoLevel As Integer = 0
    Friend glClickCount As Integer = 0
    ''' <summary>
    ''' Unbounded like giNavigation, so it is Nothing until sized.
    ''' </summary>
    Friend gTempEHandles() As Long
    Friend gbConstPoints As Boolean = True
    Friend giEntityCount As Integer = 0
    Friend gdPrevLocateDist As Double = 0
    Friend gdPrevOffsetDist As Double = 0
    ''' <summary>
    ''' An upper bound of 25 gives 26 slots, indices 0 through 25.
    ''' </summary>
    Friend glPrevUndoTool(25) As Long

End Module
