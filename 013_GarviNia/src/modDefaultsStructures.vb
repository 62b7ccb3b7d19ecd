''' <summary>
''' Declares two record types of numeric, text and flag settings and one module-level variable of
''' each, with no methods of its own. Both variables are Friend, so any code in the assembly reads
''' and writes them directly, and their contents depend on the order in which that code fills and
''' reads them. Both start with every number zero, every Boolean False and every String Nothing,
''' because structures are value types and nothing here assigns other values. Many field names
''' appear in both structures, some with different types.
''' </summary>
Module modDefaultsStructures

    ''' <summary>
    ''' Has no initializer, yet it is already usable because a structure variable is never null.
    ''' Copying it into a local copies all of its fields, so changes made to that copy do not reach
    ''' this shared value unless it is assigned back.
    ''' </summary>
    Friend udtDefault As Defaults
    ''' <summary>
    ''' Assigning Nothing to a structure resets it to its default value rather than making it null.
    ''' This line therefore leaves udtShell in the same all-zero state that udtDefault gets without
    ''' an initializer.
    ''' </summary>
    Friend udtShell As Shell = Nothing

    ''' <summary>
    ''' A value type holding a flat list of public fields with no constructor or validation. Any
    ''' range or consistency rule between fields must be enforced by the code that fills it.
    ''' </summary>
    Friend Structure Defaults
        Public GarmentType As Integer
        Public InterfaceStyle As Integer
        ''' <summary>
        ''' The String fields default to Nothing rather than to text. Calling a member such as
        ''' Length on one that was never assigned throws a NullReferenceException.
        ''' </summary>
        Public TopLengthName As String
        Public SkirtLengthName As String
        Public SheathLengthName As String
        Public PantLengthName As String
        Public SleeveLengthName As String
        Public BackShoulderDartName As String
        ''' <summary>
        ''' Integer fields hold only whole numbers. If a Double is converted into one, Visual Basic
        ''' rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Public TopLenOption As Integer
        Public SkirtLenOption As Integer
        Public SheathLenOption As Integer
        Public TopFinLength As Integer
        Public PantsFinLength As Integer
        Public SheathFinLength As Integer
        Public FinLength As Integer
        Public ShellFinLength As Integer
        Public ShellPantLength As Integer
        ''' <summary>
        ''' This field is a Double while PantHemCir further down is an Integer. A value moved from
        ''' here to there loses its fraction.
        ''' </summary>
        Public ShellPantHemCir As Double
        Public ShellSleeveLength As Double
        Public ShellSleeveHemCir As Double
        Public ShellKneeDepth As Double
        Public ShellKneeWidth As Double
        Public SeamAll As Double
        Public FacingWidth As Double
        Public HemWidth As Double
        Public ChestEase As Double
        Public WaistEase As Double
        Public HipEase As Double
        Public CrotchEase As Double
        Public FNeckHeight As Double
        Public FNeckWidth As Double
        Public BNeckHeight As Double
        Public BNeckWidth As Double
        Public FNeckDepth As Double
        Public BNeckDepth As Double
        Public NeckWidth As Double
        Public NeckPoint As Double
        Public FNeckPoint As Double
        Public BNeckPoint As Double
        Public NeckSplit As Double
        Public FNeckSplit As Double
        Public BNeckSplit As Double
        Public CollarWidth As Double
        Public ArmDrop As Double
        Public TummyAdj As Double
        Public ShoulderHeight As Double
        Public ShoulderLength As Double
        Public ShoulderPoint As Double
        Public FShoulderPoint As Double
        Public BShoulderPoint As Double
        Public SleeveCuffWidth As Double
        Public SleeveCuffLength As Double
        Public SleeveCapHeight As Double
        Public SleeveElbowDepth As Double
        Public SleeveElbowCir As Double
        ''' <summary>
        ''' Unlike most of the sleeve fields around it, this one is an Integer.
        ''' </summary>
        Public SleeveFlare As Integer
        Public SleeveHemWidth As Double
        Public SleeveGathers As Double
        Public SleeveUnderarmLength As Double
        Public SleeveLengthOption As Integer
        Public SleeveHemCir As Double
        Public FChestLevel As Double
        Public FChestWidth As Double
        Public BChestLevel As Double
        Public BChestWidth As Double
        Public HemFlare As Integer
        Public FlareDepth As Integer
        Public WaistbandWidth As Double
        Public WaistFit As Integer
        Public PktOpen As Double
        Public PktDepth As Double
        Public BagDepth As Double
        Public UFDartLength As Double
        Public UBDartLength As Double
        Public LFDartLength As Double
        Public LBDartLength As Double
        Public FDartPosition As Double
        Public BDartPosition As Double
        Public BTorsoDartPosition As Double
        Public DartOverride As Double
        Public DartWidth As Double
        Public BShoulderDartLength As Double
        Public BustDepth As Double
        Public BustPoint As Double
        Public BDarts As Integer
        Public NumFTorsoDarts As Integer
        Public NumBTorsoDarts As Integer
        Public NumFWaistDarts As Integer
        Public NumBWaistDarts As Integer
        Public SideArmPoint As Double
        Public SideWaistPoint As Double
        Public SideHipPoint As Double
        Public NeckPieceType As Integer
        Public PieceType As Integer
        Public PantPieceType As Integer
        ''' <summary>
        ''' Visual Basic identifiers ignore case, so SSMove here and SsMove in Shell are the same
        ''' name. A field-by-field copy between the two structures matches them.
        ''' </summary>
        Public SSMove As Double
        Public PantHemMove As Double
        Public SsDrop As Double
        Public CfDrop As Double
        Public CbDrop As Double
        Public FCrotchExt As Double
        Public BCrotchExt As Double
        Public CrotchExt As Double
        Public FCrotchHeight As Double
        Public FCrotchWidth As Double
        Public BCrotchHeight As Double
        Public BCrotchWidth As Double
        Public CrotchWidth As Double
        Public LowWaist As Double
        Public HipDepth As Double
        ''' <summary>
        ''' An Integer, whereas PantsHemCir in Shell is a Double. This mismatch matters when values
        ''' pass between the two structures.
        ''' </summary>
        Public PantHemCir As Integer
        Public PantKneeDepth As Double
        Public PantKneeWidth As Double
        Public KneeDepth As Double
        Public KneeWidth As Double
        Public PantFlare As Integer
        ''' <summary>
        ''' Boolean fields default to False until assigned.
        ''' </summary>
        Public WildCut As Boolean
        Public HipShape As Double
        Public PantLengthOption As Integer
        Public PantCrotchCut As Integer
        Public CfExtension As Double
        Public CbExtension As Double
        Public ZeroEase As Boolean
        Public StretchType As Integer
        Public StretchReduction As Double
        ''' <summary>
        ''' The top, sheath, skirt and pant length fields are Integers, but the sleeve lengths below
        ''' are Doubles. Only the sleeve lengths can carry fractions.
        ''' </summary>
        Public TopWaistLen As Integer
        Public TopHighHipLen As Integer
        Public TopHipLen As Integer
        Public TopMidThighLen As Integer
        Public TopKneeLen As Integer
        Public SheathShortLen As Integer
        Public SheathMiniLen As Integer
        Public SheathKneeLen As Integer
        Public SheathMidiLen As Integer
        Public SheathMaxiLen As Integer
        Public SheathFloorLen As Integer
        Public SkirtMiniLen As Integer
        Public SkirtKneeLen As Integer
        Public SkirtMidiLen As Integer
        Public SkirtMaxiLen As Integer
        Public SkirtFloorLen As Integer
        Public SleeveShortLen As Double
        Public SleeveShortHem As Double
        Public SleeveElbowLen As Double
        Public SleeveElbowHem As Double
        Public SleeveThreeQtrLen As Double
        Public SleeveThreeQtrHem As Double
        Public SleeveWristLen As Double
        Public SleeveWristHem As Double
        Public PantAnkleLen As Integer
        Public PantAnkleHem As Double
        Public PantBermudaLen As Integer
        Public PantBermudaHem As Double
        Public PantCapriLen As Integer
        Public PantCapriHem As Double
        Public PantKneeLen As Integer
        Public PantKneeHem As Double
        Public PantShortsLen As Integer
        Public PantShortsHem As Double
        ''' <summary>
        ''' Free-text fields with no length limit. Like the other strings, they stay Nothing until
        ''' set.
        ''' </summary>
        Public Notes As String
        Public FitNotes As String
    End Structure

    ''' <summary>
    ''' Shares many field names with Defaults, but its field set differs. Fields such as
    ''' ArmDropSetting, UpperBackDart, LowHipDepth, SquareCut, BraCupSize and UnderBust exist only
    ''' here, while Defaults has many fields this structure lacks.
    ''' </summary>
    Friend Structure Shell
        Public ChestEase As Double
        Public WaistEase As Double
        Public HipEase As Double
        Public CrotchEase As Double
        Public FNeckDepth As Double
        Public BNeckDepth As Double
        Public NeckWidth As Double
        Public FNeckPoint As Double
        Public BNeckPoint As Double
        Public NeckPoint As Double
        Public NeckSplit As Double
        Public FNeckSplit As Double
        Public BNeckSplit As Double
        Public SideArmPoint As Double
        Public SideWaistPoint As Double
        Public SideHipPoint As Double
        Public ArmDrop As Double
        ''' <summary>
        ''' Declared next to ArmDrop as a separate Double. The two fields hold independent values
        ''' unless other code keeps them in step.
        ''' </summary>
        Public ArmDropSetting As Double
        Public TummyAdj As Double
        Public ShoulderHeight As Double
        Public ShoulderLength As Double
        Public ShoulderPoint As Double
        Public FShoulderPoint As Double
        Public BShoulderPoint As Double
        Public SleeveLength As Double
        Public SleeveHem As Double
        Public SleeveCapHeight As Double
        Public UFDartLength As Double
        Public UBDartLength As Double
        Public LFDartLength As Double
        Public LBDartLength As Double
        Public BShoulderDartLength As Double
        Public DartOverride As Double
        Public BustDepth As Double
        Public BustPoint As Double
        Public BTorsoDartPosition As Double
        Public FDartPosition As Double
        Public BDartPosition As Double
        Public NumFTorsoDarts As Integer
        Public NumBTorsoDarts As Integer
        Public NumFWaistDarts As Integer
        Public NumBWaistDarts As Integer
        ''' <summary>
        ''' An Integer with no counterpart in Defaults.
        ''' </summary>
        Public UpperBackDart As Integer
        Public SsMove As Double
        Public CfDrop As Double
        Public CbDrop As Double
        Public SsDrop As Double
        Public FCrotchExt As Double
        Public BCrotchExt As Double
        Public LowWaist As Double
        Public HipDepth As Double
        Public LowHipDepth As Double
        ''' <summary>
        ''' SquareCut is a separate Boolean with its own value. Nothing here ties it to WildCut, so
        ''' any rule between the two must come from the code that sets them.
        ''' </summary>
        Public WildCut As Boolean
        Public SquareCut As Boolean
        Public KneeDepth As Double
        Public KneeWidth As Double
        ''' <summary>
        ''' An Integer, while PantsHemCir on the next line is a Double. The two fields therefore
        ''' keep different precision.
        ''' </summary>
        Public PantsFinLength As Integer
        Public PantsHemCir As Double
        Public PantHemMove As Double
        Public FCrotchHeight As Double
        Public BCrotchHeight As Double
        Public FCrotchWidth As Double
        Public BCrotchWidth As Double
        Public FChestLevel As Double
        Public FChestWidth As Double
        Public BChestLevel As Double
        Public BChestWidth As Double
        ''' <summary>
        ''' Also exists in Defaults as an Integer, so the two structures match for this field.
        ''' </summary>
        Public FinLength As Integer
        ''' <summary>
        ''' The only String field in Shell. It is Nothing until assigned.
        ''' </summary>
        Public BraCupSize As String
        ''' <summary>
        ''' A Double with no counterpart in Defaults, and the last field of the shared shell record.
        ''' </summary>
        Public UnderBust As Double
    End Structure

End Module
