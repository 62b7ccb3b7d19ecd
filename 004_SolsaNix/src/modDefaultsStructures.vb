''' <summary>
''' Keeps two module-wide records of garment drafting settings, a Defaults structure and a Shell
''' structure, each reached through one shared Friend variable that any code in the assembly reads
''' and writes directly. Both are value types, so assigning udtDefault or udtShell to a local
''' variable copies it, and changes made to that copy never reach the shared record. Code that means
''' to change the shared settings must write to the module fields themselves. The module assigns no
''' values, so every numeric field starts at zero, every Boolean at False and every String at
''' Nothing until a caller sets them.
''' </summary>
Module modDefaultsStructures
    ''' <summary>
    ''' Dim fields inside a Structure are Public, so every member is readable and writable wherever
    ''' this Friend type is visible. Integer fields hold whole numbers only, so a Double value
    ''' written into one loses its fractional part.
    ''' </summary>
    Friend Structure Defaults
        Dim GarmentType As Integer
        Dim InterfaceStyle As Integer
        Dim SheathLengthName As String
        Dim PantLengthName As String
        Dim SleeveLengthName As String
        Dim SkirtLengthName As String
        ''' <summary>
        ''' The option fields are Integers, and the matching length names above are separate
        ''' Strings. Nothing in the structure ties an option number to a name, so callers must keep
        ''' the two in step themselves.
        ''' </summary>
        Dim SheathLenOption As Integer
        Dim SkirtLenOption As Integer
        Dim PantsFinLength As Integer
        Dim PantFlare As Integer
        Dim SheathFinLength As Integer
        Dim ShellFinLength As Integer
        Dim ShellPantLength As Integer
        Dim ShellPantHemCir As Double
        Dim ShellSleeveLength As Double
        Dim ShellSleeveHemCir As Double
        Dim ShellKneeDepth As Double
        Dim ShellKneeWidth As Double
        ''' <summary>
        ''' The allowance and ease amounts below are Doubles, and each ease value has a same-named
        ''' counterpart in Shell.
        ''' </summary>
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
        Dim CollarWidth As Double
        Dim ArmDrop As Double
        Dim TummyAdj As Double
        Dim ShoulderLength As Double
        Dim ShoulderHeight As Double
        Dim ShoulderPoint As Double
        Dim FinLength As Integer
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
        ''' Here PantHemCir is an Integer, while Shell holds PantsHemCir as a Double. Carrying a
        ''' value from Shell into this field therefore drops any fraction.
        ''' </summary>
        Dim PantHemCir As Integer
        Dim WaistbandWidth As Double
        Dim PktOpen As Double
        Dim PktDepth As Double
        Dim BagDepth As Double
        Dim DartOverride As Double
        Dim SideArmPoint As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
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
        Dim HipDepth As Double
        Dim KneeDepth As Double
        Dim KneeWidth As Double
        Dim WildCut As Boolean
        Dim HipShape As Double
        Dim PantLengthOption As Integer
        Dim PantCrotchCut As Integer
        Dim PantHemMove As Double
        Dim CfExtension As Double
        Dim CbExtension As Double
        ''' <summary>
        ''' Each named sheath choice, Short through Floor, gets its own stored length. These six
        ''' sheath fields and the five skirt fields below are Integers, unlike the sleeve presets,
        ''' which are Doubles.
        ''' </summary>
        Dim SheathShortLen As Integer
        Dim SheathMiniLen As Integer
        Dim SheathKneeLen As Integer
        Dim SheathMidiLen As Integer
        Dim SheathMaxiLen As Integer
        Dim SheathFloorLen As Integer
        Dim SkirtMiniLen As Integer
        Dim SkirtKneeLen As Integer
        Dim SkirtMidiLen As Integer
        Dim SkirtMaxiLen As Integer
        Dim SkirtFloorLen As Integer
        ''' <summary>
        ''' Sleeve and pant presets come in Len and Hem pairs, so each named length carries its own
        ''' hem value. The four sleeve pairs are all Doubles. The pant lengths that follow are
        ''' Integers, while their hems are Doubles.
        ''' </summary>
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
        ''' The bra fields here and the same-named ones in Shell match in both name and type, so
        ''' they can be copied across one by one without conversion.
        ''' </summary>
        Dim BraHeight As Double
        Dim BraCbHeight As Double
        Dim BraCfHeight As Double
        Dim BraCfWidth As Double
        Dim BraUnderarmHeight As Double
        Dim BraBand As Double
        Dim StrapWidth As Double
        Dim FStrapOffset As Double
        Dim BStrapOffset As Double
        Dim BraCupShape As Integer
        ''' <summary>
        ''' This flag sits apart from the four ease amounts but is kept in both structures. It reads
        ''' False until it is set.
        ''' </summary>
        Dim ZeroEase As Boolean
        Dim CrotchWidth As Double
        Dim WaistFit As Integer
        ''' <summary>
        ''' Both note strings stay Nothing until something assigns them.
        ''' </summary>
        Dim Notes As String
        Dim FitNotes As String
    End Structure

    ''' <summary>
    ''' This is the one shared Defaults instance. As a module field it lives for the whole run of
    ''' the program.
    ''' </summary>
    Friend udtDefault As Defaults
    ''' <summary>
    ''' Shell repeats many Defaults field names but is a separate type, so values pass between the
    ''' two only field by field. It also adds fields Defaults lacks, such as ArmDropSetting beside
    ''' ArmDrop, SquareCut, LowHipDepth, BustPoint, BustDepth and separate front and back shoulder
    ''' points.
    ''' </summary>
    Friend Structure Shell
        Dim WaistFit As Integer
        Dim BraHeight As Double
        Dim BraCbHeight As Double
        Dim BraCfHeight As Double
        Dim BraCfWidth As Double
        Dim BraUnderarmHeight As Double
        Dim BraBand As Double
        Dim StrapWidth As Double
        Dim FStrapOffset As Double
        Dim BStrapOffset As Double
        Dim BraCupShape As Integer
        Dim CrotchWidth As Double
        Dim ShoulderPoint As Double
        Dim ShoulderLength As Double
        Dim ShoulderHeight As Double
        ''' <summary>
        ''' Shell keeps a single SleeveLength and SleeveHem pair in place of the per-length sleeve
        ''' presets that Defaults holds.
        ''' </summary>
        Dim SleeveLength As Double
        Dim SleeveHem As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim ZeroEase As Boolean
        Dim FNeckDepth As Double
        Dim BNeckDepth As Double
        Dim NeckWidth As Double
        Dim FNeckPoint As Double
        Dim BNeckPoint As Double
        Dim NeckPoint As Double
        Dim ArmDropSetting As Double
        Dim ArmDrop As Double
        Dim DartOverride As Double
        Dim FinLength As Integer
        Dim LowWaist As Double
        Dim HipDepth As Double
        Dim KneeDepth As Double
        Dim KneeWidth As Double
        Dim PantsFinLength As Integer
        ''' <summary>
        ''' Note the different name and type from Defaults.PantHemCir, which is an Integer.
        ''' </summary>
        Dim PantsHemCir As Double
        Dim FChestLevel As Double
        Dim FChestWidth As Double
        Dim BChestLevel As Double
        Dim BChestWidth As Double
        Dim WildCut As Boolean
        Dim SquareCut As Boolean
        Dim LowHipDepth As Double
        Dim PantHemMove As Double
        Dim FCrotchHeight As Double
        Dim BCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchWidth As Double
        Dim SsMove As Double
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
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim SleeveCapHeight As Double
        Dim BustPoint As Double
        Dim BustDepth As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
    End Structure
    ''' <summary>
    ''' Using New on this structure runs no constructor code and gives the same zero-filled value as
    ''' a plain declaration would.
    ''' </summary>
    Friend udtShell As New Shell
End Module
