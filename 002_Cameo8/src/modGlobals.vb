' Holds program-wide flags, paths, connection strings and counters that forms and modules read and
' write directly. A few values are computed once when the module initializes, from the application
' directory and the OS name. Bits supplies one-bit byte masks, and ModType numbers module
' identifiers from zero.
Imports DevExpress.XtraEditors

Module modGlobals
    ''' <summary>
    ''' Each member is a single power of two, so masks combine with Or and test with And; for
    ''' example Bit0 Or Bit2 = 5, and (5 And Bit2) &lt;&gt; 0 is True.
    ''' </summary>
    Public Enum Bits As Byte
        None = 0
        Bit0 = 1
        Bit1 = 2
        Bit2 = 4
        Bit3 = 8
        Bit4 = 16
        Bit5 = 32
        Bit6 = 64
        Bit7 = 128
    End Enum

    ''' <summary>
    ''' With no explicit values, the members run from glSys = 0 to glFG = 11, in declaration order.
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

    Friend giFormFlag As Integer
    Friend giLogInc As Integer
    ''' <summary>
    ''' The only Boolean here that starts out True; the others start False.
    ''' </summary>
    Friend gbPrintImages As Boolean = True
    Friend gbResetArrowColor As Boolean
    Friend gbResetDividerColor As Boolean
    ''' <summary>
    ''' Slots 0 to 3, the same bounds as picMeasPhoto in modControlArrays.
    ''' </summary>
    Friend gbUpdateMeasPhoto(3) As Boolean
    Friend gsReportName As String
    Friend gsFormFlag As String
    Friend gsHelpFlag As String
    Friend gsPrevFormLoadedFlag As String
    Friend gsCurrCulture As String
    Friend intMsgReturn As Integer
    Friend gbShowMovies As Boolean
    Friend gbShowHelp As Boolean
    Friend gbShowBorders As Boolean
    Friend gsFilePath As String
    Friend gsFileExt As String
    Friend gbPrintDoc As Boolean
    Friend gbLandscapeMode As Boolean
    Friend gsReportDocSave As String
    Friend gsReportDocLoad As String
    Friend gbRetailMode As Boolean
    Friend gbReleaseMode As Boolean
    Friend gbShowMeasuresHelp As Boolean
    Friend gsPassword As String
    Friend gbInternetConnection As Boolean
    Friend gbShowUpgradeHelp As Boolean
    ''' <summary>
    ''' Read once, at module initialization, from the running application's folder.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWinVer As String = My.Computer.Info.OSFullName
    Friend gsSettingText As String
    Friend gsStylesData As String   'Connection string to the local Document Library
    ''' <summary>
    ''' modFieldUpdate uses this value when it creates its connection and reloads it before each
    ''' ALTER statement.
    ''' </summary>
    Friend gsLibStylesData As String  'Connection string to the Cameo Document Library
    Friend gsGradingData As String
    Friend gsSpecsData As String
    Friend gsMaterialsData As String
    Friend gsSpecTemplatesData As String
    Friend giStylesFormFlag As Integer    'Flag to indicate which screen requested the Styles File Manager
    Friend giWelcomeFlag As Integer
    ''' <summary>
    ''' Remains Nothing until some code assigns or ReDims it.
    ''' </summary>
    Friend gsImportChartName() As String
    Friend gbShowAllFiles As Boolean
    Friend gbCalcMeasures As Boolean
    Friend gbShowAllMeasuresEntries As Boolean
    Friend giMeasIndex As Integer
    ''' <summary>
    ''' Upper bound 21 gives 22 slots.
    ''' </summary>
    Friend gsPERecentFiles(21) As String
    ''' <summary>
    ''' Module fields initialize in declaration order, so gsSystemPath is set before this path is
    ''' built; for example, C:\App gives C:\App\Contents\Summary\chart.docx.
    ''' </summary>
    Friend gsMeasuresRTF As String = gsSystemPath & "\Contents\Summary\chart.docx"
    Friend gbShowUpdate As Boolean
    ''' <summary>
    ''' Includes the leading dot so it can be appended directly to a base file name.
    ''' </summary>
    Friend gsChartsExt As String = ".sdf"
    Friend gsFooter As String
    ' gsPhotosData: declared once, in modMeasureLibrary (linked from 011 for 005's measurement modules)
    Friend gbChartLoadedFlag As Boolean

    Friend gsSendFlag As String

    ' Pattern pieces and styles (as 011's modGlobals declares them)
    Friend gActiveCAD As CADControl
    Friend glEHandle0 As Long
    Friend giPieceCounter As Integer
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

    ' Body size values of the spec sheet's sizes, as the spec report reads them
    Friend gdSpecSizeArray() As Double
End Module
