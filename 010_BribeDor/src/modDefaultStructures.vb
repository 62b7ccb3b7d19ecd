' Declares two value-type records of numeric, Boolean and string settings and keeps one
' project-wide instance of each in module-level fields. The module has no methods and sets no
' field to a starting value, so every setting reads as zero, False or Nothing until some other
' code assigns it. Many field names appear in both structures, but the types are separate, and
' nothing in this module copies a value from one into the other. Because both are structures,
' assigning either field to a local variable copies it, and changes made to that copy do not reach
' the module field.
Option Strict Off
Option Explicit On

''' <summary>
''' Members of a Module are implicitly Shared, so both fields below are single instances that any
''' code in the assembly can reach by their bare names.
''' </summary>
Module modDefaultStructures
    ''' <summary>
    ''' Assigning Nothing to a structure does not make it null. It resets every field to its
    ''' default: 0 for numbers, False for Booleans and Nothing for strings.
    ''' </summary>
    Friend udtShell As Shell = Nothing
    ''' <summary>
    ''' This field has no initializer, but it still starts with each member at its default value. To
    ''' change a member, write through udtDefault directly, because a modified local copy is not
    ''' stored back.
    ''' </summary>
    Friend udtDefault As Defaults
    ''' <summary>
    ''' Each Dim inside a Structure declares a Public field, so every member below can be read and
    ''' written from anywhere.
    ''' </summary>
    Friend Structure Defaults
        Dim GarmentType As Integer
        Dim InterfaceStyle As Integer

        ''' <summary>
        ''' These String fields start as Nothing rather than as an empty string, so code that reads
        ''' them should handle Nothing.
        ''' </summary>
        Dim ShirtLengthName As String
        Dim PantLengthName As String
        Dim SleeveLengthName As String


        Dim BackShoulderDartName As String


        ''' <summary>
        ''' Integer and Double fields are mixed freely in this structure. Assigning 12.5 to an
        ''' Integer field gives 12, and 13.5 gives 14, because Visual Basic rounds halves to the
        ''' nearest even number.
        ''' </summary>
        Dim ShirtLengthOption As Integer
        Dim ShirtFinLength As Integer
        Dim PantsFinLength As Integer
        Dim PantFlare As Integer
        Dim SheathFinLength As Integer
        Dim ShellFinLength As Integer

        Dim ShellPantLength As Integer
        ''' <summary>
        ''' This field is a Double, while the neighbouring ShellPantLength is an Integer, so
        ''' fractional values survive here but are rounded there.
        ''' </summary>
        Dim ShellPantHemCir As Double
        Dim ShellSleeveLength As Double
        Dim ShellSleeveHemCir As Double
        Dim ShellKneeDepth As Double
        Dim ShellKneeWidth As Double

        Dim SeamAll As Double
        Dim FacingWidth As Double
        Dim HemWidth As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim FNeckHeight As Double
        Dim FNeckWidth As Double
        Dim BNeckHeight As Double
        Dim BNeckWidth As Double
        Dim FNeckDepth As Double
        Dim BNeckDepth As Double
        Dim NeckWidth As Double
        Dim NeckPoint As Double

        Dim FNeckPoint As Double
        Dim BNeckPoint As Double

        Dim FNeckSplit As Double
        Dim BNeckSplit As Double
        Dim NeckSplit As Double

        Dim CollarWidth As Double
        Dim ArmDrop As Double
        Dim ShoulderPoint As Double
        Dim ShoulderLength As Double
        Dim ShoulderHeight As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        ''' <summary>
        ''' This field is an Integer, so any fractional value assigned to it is rounded.
        ''' </summary>
        Dim FinLength As Integer

        'sleeve
        Dim SleeveCuffWidth As Double
        Dim SleeveCuffLength As Double
        Dim SleeveCapHeight As Double
        Dim SleeveElbowDepth As Double
        Dim SleeveElbowCir As Double
        Dim SleeveFlare As Integer
        Dim SleeveHemWidth As Double
        Dim SleeveGathers As Double
        Dim SleeveUnderarmLength As Double
        Dim SleeveHemCir As Double
        Dim SleeveLengthOption As Integer


        Dim FChestLevel As Double
        Dim FChestWidth As Double
        Dim BChestLevel As Double
        Dim BChestWidth As Double
        Dim HemFlare As Integer
        ''' <summary>
        ''' This field is an Integer, unlike the Double hem fields further down in this structure,
        ''' so a value like 14.5 assigned here is stored as 14.
        ''' </summary>
        Dim PantHemCir As Integer
        Dim WaistbandWidth As Double

        'pants
        Dim PktOpen As Double
        Dim PktDepth As Double
        Dim BagDepth As Double

        ' Dart dimensions
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim FTorsoDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim DartWidth As Double
        Dim BShoulderDartLength As Double

        ''' <summary>
        ''' These dart fields are Integers and start at 0 until they are assigned.
        ''' </summary>
        Dim BDarts As Integer
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer

        Dim SideArmPoint As Double
        Dim NeckPieceType As Integer
        Dim PieceType As Integer
        Dim PantPieceType As Integer

        Dim SSMove As Double
        Dim SsDrop As Double
        Dim CfDrop As Double
        Dim CbDrop As Double
        Dim FCrotchExt As Double
        Dim BCrotchExt As Double
        Dim CrotchExt As Double
        Dim FCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchHeight As Double
        Dim BCrotchWidth As Double

        Dim LowWaist As Double
        Dim PantHemMove As Double
        Dim HipDepth As Double
        Dim KneeDepth As Double
        Dim KneeWidth As Double
        ''' <summary>
        ''' This Boolean starts as False.
        ''' </summary>
        Dim WildCut As Boolean
        Dim HipShape As Double
        Dim PantLengthOption As Integer
        Dim SkirtLenOption As Integer
        Dim SheathLenOption As Integer
        Dim PantCrotchCut As Integer
        Dim CfExtension As Double
        Dim CbExtension As Double

        Dim ShirtShortLen As Integer
        Dim ShirtThighLen As Integer
        Dim ShirtKneeLen As Integer
        Dim ShirtCalfLen As Integer
        Dim ShirtAnkleLen As Integer
        Dim ShirtFloorLen As Integer
        'length charts for sleeve
        Dim SleeveShortLen As Double
        Dim SleeveShortHem As Double
        Dim SleeveElbowLen As Double
        Dim SleeveElbowHem As Double
        Dim SleeveThreeQtrLen As Double
        Dim SleeveThreeQtrHem As Double
        Dim SleeveWristLen As Double
        Dim SleeveWristHem As Double


        Dim PantAnkleLen As Integer
        Dim PantAnkleHem As Double
        Dim PantBermudaLen As Integer
        Dim PantBermudaHem As Double
        Dim PantCapriLen As Integer
        Dim PantCapriHem As Double
        Dim PantKneeLen As Integer
        Dim PantKneeHem As Double
        Dim PantShortsLen As Integer
        Dim PantShortsHem As Double


        ''' <summary>
        ''' These two text fields also start as Nothing.
        ''' </summary>
        Dim Notes As String
        Dim FitNotes As String

        ''' <summary>
        ''' This field starts as False.
        ''' </summary>
        Dim ZeroEase As Boolean

        Dim WaistFit As Integer
        Dim FDarts As Integer
        Dim StretchType As Integer
        Dim StretchReduction As Double
        Dim TummyAdj As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim DartOverride As Double
        Dim ShldBust As Double
        Dim BustApex As Double


    End Structure


    ''' <summary>
    ''' This structure is a second, independent record. Several fields share names with Defaults,
    ''' such as SideWaistPoint, ChestEase and FinLength, but a value written to one structure does
    ''' not appear in the other.
    ''' </summary>
    Friend Structure Shell
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim DartOverride As Double
        Dim ShldBust As Double
        Dim BustApex As Double
        Dim TummyAdj As Double

        Dim SleeveLength As Double
        Dim SleeveHem As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim ZeroEase As Boolean
        Dim ShoulderLength As Double
        Dim ShoulderPoint As Double
        Dim ShoulderHeight As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        Dim FNeckDepth As Double
        Dim BNeckDepth As Double
        Dim NeckWidth As Double
        Dim FNeckPoint As Double
        Dim BNeckPoint As Double
        Dim NeckPoint As Double
        Dim FNeckSplit As Double
        Dim BNeckSplit As Double
        Dim NeckSplit As Double
        ''' <summary>
        ''' ArmDropSetting and ArmDrop are separate Double fields, and nothing in this structure
        ''' keeps them in step.
        ''' </summary>
        Dim ArmDropSetting As Double
        Dim ArmDrop As Double
        ' Dart dimensions
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim FTorsoDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim DartWidth As Double
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        ''' <summary>
        ''' This Integer field has no counterpart with the same name in Defaults.
        ''' </summary>
        Dim UpperBackDart As Integer
        Dim BShoulderDartLength As Double
        Dim FinLength As Integer
        'waist etc.
        Dim LowWaist As Double
        Dim HipDepth As Double
        Dim KneeDepth As Double
        Dim KneeWidth As Double
        Dim PantsFinLength As Integer
        ''' <summary>
        ''' This field is a Double, while PantHemCir in Defaults is an Integer. Copying a value from
        ''' here to there rounds it: for example, 15.5 becomes 16 under Option Strict Off.
        ''' </summary>
        Dim PantsHemCir As Double
        Dim FChestLevel As Double
        Dim FChestWidth As Double
        Dim BChestLevel As Double
        Dim BChestWidth As Double
        ''' <summary>
        ''' These curve fields are Integers, so they hold whole numbers only.
        ''' </summary>
        Dim FCrotchCurve As Integer
        Dim BCrotchCurve As Integer
        ''' <summary>
        ''' Both Booleans start as False after udtShell is reset with Nothing.
        ''' </summary>
        Dim WildCut As Boolean
        Dim SquareCut As Boolean
        Dim LowHipDepth As Double
        Dim FCrotchHeight As Double
        Dim BCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchWidth As Double
        Dim SsMove As Double
        Dim PantHemMove As Double
        Dim CfDrop As Double
        Dim CbDrop As Double
        Dim SsDrop As Double
        Dim FCrotchExt As Double
        Dim BCrotchExt As Double
        Dim FNeckHeight As Double
        Dim FNeckWidth As Double
        Dim BNeckHeight As Double
        Dim BNeckWidth As Double
        Dim SideArmPoint As Double
        Dim SleeveCapHeight As Double
        ''' <summary>
        ''' BustPoint, BustDepth, CrotchWidth and BellyAdj appear only in this structure, not in
        ''' Defaults.
        ''' </summary>
        Dim BustPoint As Double
        Dim BustDepth As Double
        Dim CrotchWidth As Double
        Dim BellyAdj As Double

    End Structure
End Module
