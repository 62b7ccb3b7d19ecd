' Holds the state the word-processing modules share: one RichEditDocumentServer with its Document,
' the guide-text settings that list and style code read, and integer constants for symbols,
' alignment and table line styles. The list routines in modWordLists use doc and udtGuideText
' directly, so both must be ready before those routines run.
Imports System
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Office.Utils
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Data.SqlServerCe
Imports System.Security.Cryptography
Module modWordGlobals

#Region "Word Processor"
    Friend wordProcessor As New DevExpress.XtraRichEdit.RichEditDocumentServer
    ''' <summary>
    ''' Taken from wordProcessor once, when the module is first used, so all list and paragraph code
    ''' in these modules edits this one document.
    ''' </summary>
    Friend doc As DevExpress.XtraRichEdit.API.Native.Document = wordProcessor.Document

#End Region

#Region "Word Processor Query Constants"

    ''' <summary>
    ''' These are character codes. CreateBullets turns its argument into a one-character bullet with
    ''' ChrW in the Symbol font, and it colours code 42 (SymStar) dark olive green instead of using
    ''' the bullet colour.
    ''' </summary>
    Friend Const SymCaret = 62
    Friend Const SymStar = 42
    Friend Const SymPlus = 43
    Friend Const SymArrow = 187
    Friend Const SymOpenCircle = 111
    Friend Const SymWave = 126
    Friend Const SymFilledCircle = 183

#End Region

    ''' <summary>
    ''' Until this is filled, its strings are Nothing, its sizes are 0 and its colours are
    ''' Color.Empty. The list builders copy these fields into list levels without checking them.
    ''' </summary>
    Friend udtGuideText As NewGuideTextSettings

#Region "GuideText General Settings structure"
    Structure NewGuideTextSettings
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
        Dim marginLeft As Single
        Dim marginRight As Single
        Dim marginTop As Single
        Dim marginBottom As Single
        Dim sSectionTitleFont As String
        Dim sStepTitleFont As String
        Dim sStepLabelFont As String
        Dim sBodyFont As String
        Dim sTableBodyFont As String
        Dim sImageCaptionFont As String
        Dim sBulletFont As String
        Dim iCaptionLocation As Integer
        Dim SectionTitleFontSize As Single
        Dim StepTitleFontSize As Single
        Dim StepLabelFontSize As Single
        Dim BodyFontSize As Single
        Dim TableBodyFontSize As Single
        Dim ImageCaptionFontSize As Single
        Dim BulletFontSize As Single
        Dim cSectionTitleColor As Color
        Dim cStepTitleColor As Color
        Dim cStepLabelColor As Color
        Dim cTableBodyColor As Color
        Dim cBodyColor As Color
        Dim cImageCaptionColor As Color
        Dim cBulletColor As Color
        Dim BulletSymbol As Integer
    End Structure

#End Region

#Region "Constants for Word Processor Settings"
    ''' <summary>
    ''' The list helpers pass the literal 1 to ParagraphAlignmentStyle, which is the same value as
    ''' iAlignLeft.
    ''' </summary>
    Friend Const iAlignLeft As Integer = 1
    Friend Const iAlignCenter As Integer = 2
    Friend Const iAlignRight As Integer = 3
    Friend Const iAlignJustify As Integer = 4
    Friend Const iTableLineStyleNone As Integer = 0
    Friend Const iTableLineStyleSingle As Integer = 1
    Friend Const iTableLineStyleDashed As Integer = 5

#End Region

End Module
