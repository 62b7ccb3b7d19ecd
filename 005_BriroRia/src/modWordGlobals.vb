' Holds shared state for building Word documents: the formatting settings in udtGuideText, codes
' for bullet symbols and table settings, and a module-level document server. SetRTFPageStyle reads
' the margins in udtGuideText, and PrintMeasurementsRTF reads IncludeSectionDividers. The doc
' field starts as the document of wordProcessor, which is created when the module loads, but
' PrintMeasurementsRTF reassigns doc to its own server's document. After that call, doc and
' wordProcessor.Document can refer to different documents.
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting

Module modWordGlobals


    'WORD DOCUMENT GLOBALS
    '==========================
    Structure NewGuideTextSettings

        'divider styles
        Dim IncludeSectionDividers As Boolean
        Dim SectionDividerStyle As String
        Dim iSectionDividerStyle As Integer
        Dim cSectionDividerColor As Color
        Dim SectionDividerFontSize As Single
        Dim IncludeImageDividers As Boolean
        Dim ImageDividerStyle As String
        Dim iImageDividerStyle As Integer
        Dim cImageDividerColor As Color
        Dim ImageDividerFontSize As Single

        'Document page margins
        Dim marginLeft As Single
        Dim marginRight As Single
        Dim marginTop As Single
        Dim marginBottom As Single

        'fonts
        Dim sSectionTitleFont As String
        Dim sStepTitleFont As String
        Dim sStepLabelFont As String
        Dim sBodyFont As String
        Dim sTableBodyFont As String
        Dim sImageCaptionFont As String
        Dim sBulletFont As String

        'font locations/sizes
        Dim iCaptionLocation As Integer
        Dim SectionTitleFontSize As Single
        Dim StepTitleFontSize As Single
        Dim StepLabelFontSize As Single
        Dim BodyFontSize As Single
        Dim TableBodyFontSize As Single
        Dim ImageCaptionFontSize As Single
        Dim BulletFontSize As Single

        'font colors
        Dim cSectionTitleColor As Color
        Dim cStepTitleColor As Color
        Dim cStepLabelColor As Color
        Dim cTableBodyColor As Color
        Dim cBodyColor As Color
        Dim cImageCaptionColor As Color
        Dim cBulletColor As Color

        'bullet style
        Dim BulletSymbol As Integer

    End Structure
    ''' <summary>
    ''' There is a single shared copy, and as a structure its fields stay zero, False or Nothing
    ''' until they are assigned, so margins are 0 before any settings are loaded.
    ''' </summary>
    Friend udtGuideText As NewGuideTextSettings


    'WORD DOCUMENT CONSTANTS
    '=========================================
    Friend Const SymCaret As Integer = 62
    Friend Const SymStar As Integer = 42
    Friend Const SymPlus As Integer = 43
    Friend Const SymArrow As Integer = 187
    Friend Const SymOpenCircle As Integer = 111
    Friend Const SymWave As Integer = 126
    Friend Const SymFilledCircle As Integer = 183

    'TABLE CONSTANTS
    '================================
    Friend Const iAlignLeft As Integer = 1
    Friend Const iAlignCenter As Integer = 2
    Friend Const iAlignRight As Integer = 3
    Friend Const iAlignJustify As Integer = 4
    Friend Const iTableLineStyleNone As Integer = 0
    Friend Const iTableLineStyleSingle As Integer = 1
    Friend Const iTableLineStyleDashed As Integer = 5

    'GLOBAL DOCUMENT OBJECTS
    '=========================================
    'Word processor
    Friend wordProcessor As New RichEditDocumentServer
    ''' <summary>
    ''' The field initializer runs when the module is initialized, so doc shares wordProcessor's
    ''' document until code assigns it another one.
    ''' </summary>
    Friend doc As DevExpress.XtraRichEdit.API.Native.Document = wordProcessor.Document

End Module
