''' <summary>
''' Declares the record shapes for sizing charts, clients, grading tables, palettes, specifications,
''' costing, styles, schedules, layouts, library styles, vendors, materials, style settings, print
''' and display options and defaults, and one module-level Friend variable of each of them. The
''' structures have no methods or constructors, so every value is set field by field, and the
''' variables near the end are the single copies that all code in the assembly reads and writes.
''' Each structure is a value type: assigning one to a local or passing it ByVal copies its scalar
''' fields, but its array fields still refer to the same arrays, which stay Nothing until a ReDim
''' sizes them.
''' </summary>
Module modStructures

#Region "Sizing Charts"
    ''' <summary>
    ''' Holds one sizing chart's body measurements as Doubles, plus descriptive text. A fresh
    ''' Measures has every Double at 0, every String Nothing, ChartActive False, and Units and
    ''' ChartType at 0. Because it is a structure, a Measures variable can never be Nothing, so
    ''' deciding whether a chart has been filled in means looking at its fields, not at the
    ''' variable.
    ''' </summary>
    Friend Structure Measures
        Dim ChartName As String
        Dim ChestCir As Double
        Dim Cb As Double
        Dim BSlope As Double
        Dim BWidth As Double
        Dim NeckCir As Double
        Dim WaistCir As Double
        Dim HipCir As Double
        Dim CrotchLength As Double
        Dim Height As Double
        ''' <summary>
        ''' BraCupSize and Age are Strings among Double measurements, so nothing here checks their
        ''' format. Any comparison of them as Strings orders them as text, so "10" sorts before "9".
        ''' </summary>
        Dim BraCupSize As String
        Dim Bicep As Double
        Dim ShWrist As Double
        Dim Age As String
        Dim UnderBust As Double
        Dim BustRadius As Double
        Dim BustDepth As Double
        Dim BustApex As Double
        Dim BraBustPt As Double
        Dim BraBustCir As Double
        Dim BustCurve As Double
        Dim BustMound As Double
        ''' <summary>
        ''' Photo1 to Photo3 are three separate String fields rather than an array, so they need no
        ''' ReDim. A fourth photo would mean changing the structure and every field-by-field copy of
        ''' it.
        ''' </summary>
        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
        Dim DateEntered As String
        Dim Notes As String
        Dim ChartActive As Boolean
        ''' <summary>
        ''' Units and ChartType accept any Integer; nothing in the structure limits them, and both
        ''' start at 0.
        ''' </summary>
        Dim Units As Integer
        Dim ChartType As Integer
    End Structure

    ''' <summary>
    ''' SizeCount sits beside the Sizes and Colors arrays but is a separate field. Nothing here
    ''' keeps it equal to either array's length, so code that walks the sizes must stay consistent
    ''' about which one it trusts. For example, after ReDim Sizes(4), Sizes.Length is 5 while
    ''' SizeCount stays 0 until it is set.
    ''' </summary>
    Friend Structure NewSizeRange
        Dim SizeRangeName As String
        Dim BaseSizeName As String
        Dim iBaseSize As Integer
        ''' <summary>
        ''' Sizes and Colors are Nothing on a fresh instance, so reading Sizes(0) before a ReDim
        ''' throws NullReferenceException. Copying the structure copies only the array references,
        ''' so changing an element through the copy also changes it as seen through udtSizeRange.
        ''' </summary>
        Dim Sizes() As String
        Dim Colors() As Color
        Dim SizeCount As Integer
    End Structure

    ''' <summary>
    ''' Every field except ChartActive is a String, including DateEntered, so the date is kept as
    ''' text in whatever format it was written. Sorting clients by DateEntered orders them by
    ''' characters, not by calendar date.
    ''' </summary>
    Friend Structure NewClient
        Dim DateEntered As String
        Dim CompanyName As String
        Dim FirstName As String
        Dim LastName As String
        Dim Title As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim Zip As String
        Dim State As String
        Dim Country As String
        Dim Telephone As String
        Dim Fax As String
        Dim Email As String
        Dim URL As String
        Dim Notes As String
        Dim Photo As String
        ''' <summary>
        ''' This ChartActive shares its name with Measures.ChartActive but is separate storage;
        ''' setting one leaves the other unchanged.
        ''' </summary>
        Dim ChartActive As Boolean
    End Structure
#End Region

#Region "Grading Structures"
    ''' <summary>
    ''' The repeat and fabric dimensions are single Doubles, while StripeWidth, StripeLength and the
    ''' two Color arrays vary in length and start as Nothing. NumHorzStripes and NumVertStripes are
    ''' independent of the array lengths, so a loop bounded by a count also needs its array sized at
    ''' least that large. With a count of 3 and ReDim StripeWidth(2), indices 0 to 2 exist, and For
    ''' i = 0 To 3 would throw IndexOutOfRangeException on its last pass.
    ''' </summary>
    Friend Structure NewStripePlaid
        Dim StripePlaidName As String
        Dim StripeRepeatWidth As Double
        Dim StripeRepeatLength As Double
        Dim StripeFWidth As Double
        Dim StripeFLength As Double
        Dim StripeWidth() As Double
        Dim StripeLength() As Double
        ''' <summary>
        ''' SpreadType is an Integer here but a String in NewLayout and NewMaterial, so moving a
        ''' value between these structures needs a conversion. Implicitly converting non-numeric
        ''' text to Integer throws InvalidCastException.
        ''' </summary>
        Dim SpreadType As Integer
        Dim LengthColor() As Color
        Dim WidthColor() As Color
        Dim NumHorzStripes As Integer
        Dim NumVertStripes As Integer
    End Structure

    ''' <summary>
    ''' A rule table refers to its size range, base chart and base size only by String names and
    ''' holds no NewSizeRange or Measures value. Renaming one of those records does not change the
    ''' text stored here.
    ''' </summary>
    Friend Structure NewRuleTable
        Dim TableName As String
        Dim GradeMethod As Integer
        Dim SizeRangeName As String
        Dim BaseChartName As String
        Dim BaseSizeName As String
        ''' <summary>
        ''' SizeCount and Sizes are this table's own fields, separate from the same-named fields of
        ''' NewSizeRange. If Sizes is assigned from udtSizeRange.Sizes, both share one array and an
        ''' element change through either is seen by both; Array.Copy or a fresh ReDim gives an
        ''' independent list.
        ''' </summary>
        Dim SizeCount As Integer
        Dim Sizes() As String
        Dim iBaseSize As Integer
        Dim GradeUnits As Integer
        Dim Notes As String
        Dim TableType As String
    End Structure

    ''' <summary>
    ''' Color(i), ColorCode(i) and ColorName(i) can describe a single palette entry only if all
    ''' three arrays are sized together. The structure does not size them, each starts as Nothing,
    ''' and NumColors is a separate field that may differ from their lengths.
    ''' </summary>
    Friend Structure NewColor
        Dim Name As String
        Dim NumColors As Integer
        Dim Color() As Color
        Dim ColorCode() As String
        Dim ColorName() As String
    End Structure
#End Region

#Region "Specification Structures"
    ''' <summary>
    ''' BaseSize is a String and iBaseSize an Integer, and they are separate fields, so changing one
    ''' does not change the other.
    ''' </summary>
    Friend Structure NewSpecTable
        Dim Name As String
        Dim Type As Integer
        Dim BaseSize As String
        Dim iBaseSize As Integer
        Dim SizeCount As Integer
        Dim Sizes() As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
        Dim Comments As String
        ''' <summary>
        ''' EditFlag starts False on a fresh instance, including the shared udtSpecSheet. Once set
        ''' True, it stays True for every later reader of that global until code sets it back.
        ''' </summary>
        Dim EditFlag As Boolean
    End Structure

    ''' <summary>
    ''' A template carries two independent counts: Count beside Templates, and SpecDescCount beside
    ''' SpecDesc. The two arrays can differ in length, so each count must be checked against its own
    ''' array.
    ''' </summary>
    Friend Structure NewSpecTemplate
        Dim Name As String
        Dim Type As Integer
        Dim Count As Integer
        Dim Templates() As String
        Dim SpecDesc() As String
        Dim SpecDescCount As Integer
        Dim EditFlag As Boolean
    End Structure
#End Region

#Region "Style Costing Structures"
    ''' <summary>
    ''' The summary figures are Doubles, but the six per-material arrays hold Strings. A total built
    ''' from MaterialQuantity, MaterialPrice or MaterialSubTotal must convert each entry first, and
    ''' CDbl follows the current culture's number format, so "1,5" and "1.5" can read differently
    ''' depending on the machine's settings.
    ''' </summary>
    Friend Structure NewStyleCost
        Dim Name As String
        Dim Comments As String
        Dim EditFlag As Boolean

        ''' <summary>
        ''' The cost items come in pairs ending in 0 and 1, such as Patterns0 and Patterns1. Each
        ''' member of a pair is a separate Double with no link to its partner, and both start at 0.
        ''' </summary>
        Dim Patterns0 As Double
        Dim Patterns1 As Double
        Dim Fitting0 As Double
        Dim Fitting1 As Double
        Dim Sample0 As Double
        Dim Sample1 As Double
        Dim Fabric0 As Double
        Dim Fabric1 As Double
        Dim Layout0 As Double
        Dim Layout1 As Double
        Dim Cutting0 As Double
        Dim Cutting1 As Double
        Dim Sewing0 As Double
        Dim Sewing1 As Double
        Dim Finishing0 As Double
        Dim Finishing1 As Double
        ''' <summary>
        ''' MaterialsCost through WholesalePrice are stored values, not computed ones. Changing a
        ''' cost item or a material entry in this structure does not update any of them.
        ''' </summary>
        Dim MaterialsCost As Double
        Dim ILabor As Double
        Dim DLabor As Double
        Dim ICosts As Double
        Dim TotalMfgCost As Double
        Dim Margin As Double
        Dim WholesalePrice As Double
        ''' <summary>
        ''' If MaterialCount is used as a loop bound, each of the six material arrays needs at least
        ''' that many entries. MaterialCount = 3 requires indices 0 to 2, which ReDim
        ''' MaterialName(2) provides; each other array needs its own ReDim.
        ''' </summary>
        Dim MaterialCount As Integer
        Dim MaterialGroup() As String
        Dim MaterialName() As String
        Dim MaterialQuantity() As String
        Dim MaterialUnits() As String
        Dim MaterialPrice() As String
        Dim MaterialSubTotal() As String

        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
    End Structure
#End Region

#Region "Style Structure"
    ''' <summary>
    ''' StyleNum is a String of the same type as NewStyle.StyleNum and NewPattern.StyleNum, and
    ''' nothing here checks that a matching style exists. Count is separate from the six arrays,
    ''' which are Nothing until sized.
    ''' </summary>
    Friend Structure NewStyleMaterials 'Holds material information
        Dim StyleNum As String
        Dim Count As Integer
        Dim Codes() As String
        Dim Quantity() As String
        Dim Type() As String
        Dim Names() As String
        Dim Units() As String
        Dim Group() As String
    End Structure

    ''' <summary>
    ''' Grading state is spread across GradeMethod and the separate CGR and MGR flags and table
    ''' names. Because these are independent fields, CGRGradingDone can be True while CGRTableName
    ''' is Nothing, so reading one does not prove anything about the others.
    ''' </summary>
    Friend Structure NewStyle
        Dim StyleNum As String
        Dim StyleName As String
        Dim ClientName As String
        Dim StyleType As Integer
        Dim Season As String
        Dim sGarmentType As String
        Dim iGarmentType As Integer
        Dim SizeRange As String
        Dim Description As String
        Dim DateCreated As String
        ''' <summary>
        ''' Boolean fields default to False, so a fresh NewStyle is inactive, with every sheet,
        ''' schedule and Done flag off and Upgraded False until each is set.
        ''' </summary>
        Dim StyleActive As Boolean
        Dim GradeMethod As Integer
        Dim CGRGradeMethod As Boolean
        Dim MGRGradeMethod As Boolean
        Dim CGRGradingDone As Boolean
        Dim MGRGradingDone As Boolean
        Dim CGRTableName As String
        Dim MGRTableName As String
        Dim MTFDone As Boolean
        Dim LayoutSaved As Boolean
        Dim PatternSheet As Boolean
        Dim SpecSheet As Boolean
        Dim SewingSpecSheet As Boolean
        Dim CostSheet As Boolean
        Dim Schedule As Boolean
        Dim Sketch As String
        Dim TechDrawing As String
        ''' <summary>
        ''' The style holds only the text of Colors and ColorPaletteName, not a NewColor value, so
        ''' the palette's entries are not reachable from this record alone.
        ''' </summary>
        Dim Colors As String
        Dim ColorPaletteName As String
        Dim Notes As String
        ''' <summary>
        ''' Upgraded also appears in NewLayout and NewGlobalSetting as independent fields; setting
        ''' udtStyle.Upgraded leaves the other two unchanged.
        ''' </summary>
        Dim Upgraded As Boolean
    End Structure

#End Region

#Region "Production Schedule Structure"
    ''' <summary>
    ''' Holds five arrays and no count field, so the only lengths available are the arrays' own. All
    ''' five start as Nothing, and UBound on a Nothing array throws ArgumentNullException. Target
    ''' and Actual are Strings, so any dates in them are text; UseDate is the only Boolean array.
    ''' </summary>
    Friend Structure NewSchedule
        Dim Target() As String
        Dim Actual() As String
        Dim By() As String
        Dim Milestone() As String
        Dim UseDate() As Boolean
    End Structure

#End Region

#Region "Layout Structure"
    ''' <summary>
    ''' The fabric size comes in two sets: FWidth, FLength and the selvages, and their Display
    ''' versions. Each is a separate Double, so changing FWidth does not move DisplayWidth.
    ''' TotalPieceArea is an Integer, so an area computed from the Double dimensions is rounded when
    ''' stored, with halves going to even: 12.5 becomes 12 and 13.5 becomes 14.
    ''' </summary>
    Friend Structure NewLayout
        Dim Name As String
        Dim LayoutType As Integer
        Dim LayoutEditFlag As Boolean
        Dim LayoutActive As Boolean
        Dim FWidth As Double
        Dim FLength As Double
        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        Dim SpreadType As String
        Dim DisplayLength As Double
        Dim DisplayWidth As Double
        Dim DisplayTopSelvage As Double
        Dim DisplayBottomSelvage As Double
        Dim MaxX As Double
        Dim MaterialName As String
        Dim MaterialGroup As String
        Dim MaterialCode As String
        Dim StripePlaid As String
        Dim Direction As String
        ''' <summary>
        ''' TotalPieceCount and TotalPlaced are stored Integers. If a ratio is taken between them, /
        ''' gives a Double while \ discards the fraction: 7 / 8 is 0.875 but 7 \ 8 is 0.
        ''' </summary>
        Dim TotalPieceCount As Integer
        Dim TotalPlaced As Integer
        Dim TotalPieceArea As Integer
        ''' <summary>
        ''' StyleCount sits beside StylesList, ModuleList and SizesList, and the three arrays are
        ''' independent of it and of each other. Code that indexes all three with the same i needs
        ''' each one sized to at least StyleCount entries.
        ''' </summary>
        Dim StyleCount As Integer
        Dim StylesList() As String
        Dim ModuleList() As Integer
        Dim SizesList() As String
        ''' <summary>
        ''' DateSaved is a String while NewMaterial.DatePurchased is a DateTime, so comparing the
        ''' two needs a parse, whose result depends on the text's format and the current culture.
        ''' </summary>
        Dim DateSaved As String
        Dim LayoutSaved As Boolean
        Dim Notes As String
        Dim Efficiency As Double
        Dim Upgraded As Boolean
    End Structure

    ''' <summary>
    ''' A module-level Double outside any structure, shared by all code in the assembly; it starts
    ''' at 0 until assigned.
    ''' </summary>
    Friend gdCapDiff As Double
#End Region

#Region "Library Style Structures"
    ''' <summary>
    ''' Almost every style feature is an Integer code or a Boolean with no enumeration behind it, so
    ''' any Integer is accepted, and a fresh instance has every code at 0 and every flag False. Many
    ''' of these Integer fields share names with String fields of NewStyleText, such as UStyle,
    ''' FNeckline and SleeveStyle, but nothing here converts between the two.
    ''' </summary>
    Friend Structure NewLibStyle
        Dim StyleName As String
        Dim DateEntered As String
        Dim GarmentType As Integer
        Dim StyleActive As Boolean
        Dim Description As String
        Dim WildStyle As Boolean
        Dim LayoutSaved As Boolean
        Dim ProgramFlag As Integer
        Dim BodyType As Integer
        Dim Notes As String
        Dim FrontView As String
        Dim SideView As String
        Dim BackView As String
        Dim UStyle As Integer
        Dim LStyle As Integer
        Dim ULength As Integer
        Dim LWaist As Integer
        Dim FNeckline As Integer
        Dim BNeckline As Integer
        Dim UClosure As Integer
        Dim LClosure As Integer
        Dim BClosure As Integer
        Dim FDarts As Integer
        Dim BDarts As Integer
        Dim LDarts As Integer
        ''' <summary>
        ''' The four dart counts are Integers with no range limit, so a negative value can be
        ''' stored. A loop such as For i = 1 To NumFTorsoDarts runs zero times for 0 or any negative
        ''' count.
        ''' </summary>
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer
        Dim FWaistStyle As Integer
        Dim BWaistStyle As Integer
        Dim UYoke As Integer
        Dim LYoke As Integer
        Dim YokeSeam As Integer
        Dim YokeStyle As Integer
        Dim FYoke As Boolean
        Dim BYoke As Boolean
        Dim CollarStyleLine As Integer
        Dim CollarStyle As Integer
        Dim CollarRollType As Integer
        Dim ShawlType As Integer
        Dim NotchShape As Integer
        Dim LapelStyle As Integer
        Dim LapelShape As Integer
        Dim Lining As Integer
        Dim CollarBand As Boolean
        Dim SleeveStyle As Integer
        Dim SleeveCuff As Integer
        Dim SleevePlacket As Integer
        Dim SleeveHemShape As Integer
        Dim SleeveGodetStyle As Integer
        Dim SleeveGusset As Integer
        Dim SleeveDetachable As Integer
        Dim SleevePleat As Integer
        Dim SleeveSeam As Integer
        Dim RaglanStyle As Integer
        Dim ArmholeType As Integer
        Dim PeplumStyle As Integer
        Dim KimonoStyle As Integer
        Dim DartStyle As Integer
        Dim SkirtWrapShape As Integer
        Dim MidriffStyle As Integer
        Dim CbBackStyle As Integer
        Dim Styleline As Integer
        Dim InsetPleats As Integer
        Dim NumGores As Integer
        Dim NumTiers As Integer
        Dim SkirtFlounce As Integer
        Dim StrapStyle As Integer
        Dim CasingStyle As Integer
        Dim WaistFit As Integer
        Dim HemlineSweep As Integer
        Dim HemlineTreatment As Integer
        Dim HemShape As Integer
        Dim GodetStyle As Integer
        Dim FWaistPleats As Boolean
        Dim BWaistPleats As Boolean
        Dim BeltedFront As Boolean
        Dim BeltedBack As Boolean
        Dim CFBoxPleat As Boolean
        Dim CbBoxPleat As Boolean
        Dim SsBoxPleat As Boolean
        Dim FKickPleat As Boolean
        Dim BKickPleat As Boolean
        Dim BeltLoops As Boolean
        Dim SkortPanel As Boolean
        ''' <summary>
        ''' LPocket and Pocket1 to Pocket8 are nine separate Integer fields, not an array, so they
        ''' cannot be looped over by index. The String fields in NewStyleText and the PktHeight and
        ''' PktWidth pairs in NewStyleSetting use the same numbers, 1 to 8.
        ''' </summary>
        Dim LPocket As Integer
        Dim Pocket1 As Integer
        Dim Pocket2 As Integer
        Dim Pocket3 As Integer
        Dim Pocket4 As Integer
        Dim Pocket5 As Integer
        Dim Pocket6 As Integer
        Dim Pocket7 As Integer
        Dim Pocket8 As Integer
        Dim TrainStyle As Integer
        Dim TrainWaist As Integer
        Dim TrainHemline As Integer
        Dim NumButtons As Integer
        Dim NumPleats As Integer
        Dim CrotchCut As Integer
        Dim PantLegStyle As Integer
        Dim WildCut As Boolean
        Dim PantsHemline As Integer
        Dim LeotardLegStyle As Integer
        Dim Silhouette As Integer
        Dim SkirtLenOption As Integer
        Dim SheathLenOption As Integer
        Dim PantLenOption As Integer
        Dim SleeveLenOption As Integer
        Dim CorsetTabs As Integer
        Dim FDartShape As Integer
        Dim BDartShape As Integer
        Dim DolmanSleeveStyle As Integer
        Dim LacingAdj As Boolean
        Dim ShortDesc As String
        Dim InsetPanel As Integer
        Dim Ruching As Boolean
        Dim GloveStyle As Integer
        Dim Casing As Boolean
        Dim LappedShoulder As Boolean
        Dim Footies As Boolean
        Dim SnapCrotch As Boolean
        Dim NursingStyle As Boolean
        Dim BraCupCut As Integer
        Dim BraNumCupSeams As Integer
        Dim BraLowerBand As Integer
        Dim Mastectomy As Boolean
        Dim BraClosure As Integer
        Dim BraCupShape As Integer
        Dim BraUpperCupStyle As Integer
        Dim BraBackStyle As Integer
        Dim CrotchPanel As Boolean
        Dim PantyStyle As Integer
        Dim LeotardStyle As Integer
        Dim PantGusset As Integer
        Dim KneePleat As Integer
        Dim ShoulderPlacket As Integer
        ''' <summary>
        ''' CollectionName and CollectionDescription stay Nothing unless set and do not depend on
        ''' IsCollectionStyle; setting the flag to False does not clear them.
        ''' </summary>
        Dim IsCollectionStyle As Boolean
        Dim CollectionName As String
        Dim CollectionDescription As String
        Dim FClosureStyle As Boolean
        Dim BClosureStyle As Boolean
        Dim SeatedFigure As Boolean
        Dim PanelStyle As Integer
    End Structure
#End Region

#Region "Vendor Structures"
    ''' <summary>
    ''' Every field is a String, including Logo, which therefore holds text, not image data.
    ''' </summary>
    Friend Structure NewCompanyInfo
        Dim Name As String
        Dim Contact As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim ZipCode As String
        Dim Country As String
        Dim Website As String
        Dim Phone As String
        Dim Fax As String
        Dim Email As String
        Dim Logo As String
    End Structure

    ''' <summary>
    ''' NewMaterial also carries a VendorName String, so a material and a vendor match only by equal
    ''' text. Under Option Compare Binary, the = operator on Strings is case-sensitive, so "Vendor"
    ''' and "VENDOR" do not match.
    ''' </summary>
    Friend Structure NewVendor
        Dim DateEntered As String
        Dim AccountNum As String
        Dim VendorName As String
        Dim ContactName As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim Zip As String
        Dim State As String
        Dim Country As String
        Dim Telephone As String
        Dim Fax As String
        Dim Email As String
        Dim URL As String
        Dim TaxID As String
        Dim Terms As String
        Dim Notes As String
        Dim VendorActive As Boolean
    End Structure

    ''' <summary>
    ''' Quantity and QuantityLeft are separate Doubles, so nothing here stops QuantityLeft from
    ''' exceeding Quantity or going negative. Price is a Double, unlike the String prices in
    ''' NewStyleCost.
    ''' </summary>
    Friend Structure NewMaterial
        Dim Active As Boolean
        Dim Type As String
        Dim Code As String
        Dim Name As String
        ''' <summary>
        ''' The brackets let Group, a Visual Basic query keyword, be used as a field name; callers
        ''' can still write .Group.
        ''' </summary>
        Dim [Group] As String
        Dim Construction As String
        Dim Description As String
        Dim Colors As String
        Dim Fibers As String
        ''' <summary>
        ''' TopSelvage, BottomSelvage, Direction and SpreadType repeat NewLayout's field names and
        ''' types but are separate storage. Copying a material into a layout means assigning each
        ''' field.
        ''' </summary>
        Dim Width As Double
        Dim Weight As Double
        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        Dim Direction As String
        Dim SpreadType As String
        Dim Length As Double
        Dim Size As Double
        Dim ColorName As String
        Dim ShowStripePlaid As Boolean
        Dim StripePlaidName As String
        Dim ImageName As String
        Dim VendorName As String
        Dim Price As Double
        Dim Quantity As Double
        Dim QuantityLeft As Double
        Dim Units As String
        ''' <summary>
        ''' DateTime is a value type, so a fresh instance holds DateTime.MinValue here, not Nothing,
        ''' and a test for an unset date must compare against that value.
        ''' </summary>
        Dim DatePurchased As DateTime
    End Structure
#End Region

#Region "Std Style Deviant Structures"
    ''' <summary>
    ''' Similar quantities mix Integer and Double: FinLength, SheathFinLength, PantsFinLength and
    ''' ShirtFinLength are Integers, while SkirtFinLength is a Double. Storing a fractional value in
    ''' an Integer field, through CInt or implicit conversion, rounds to the nearest whole number
    ''' with halves going to even. For example, 24.5 becomes 24 and 25.5 becomes 26, so a value can
    ''' change by up to half a unit.
    ''' </summary>
    Friend Structure NewStyleSetting
        Dim BustCupAdj As Double
        Dim TummyAdj As Double
        Dim DartPtVert As Double
        Dim DartPtHorz As Double
        Dim FinLength As Integer
        Dim SheathFinLength As Integer
        Dim PantsFinLength As Integer
        Dim SkirtFinLength As Double
        Dim ShirtFinLength As Integer
        Dim ShoulderHeight As Double
        Dim ShoulderLength As Double
        Dim ShoulderPoint As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        Dim FYokeDepth As Double
        Dim BYokeDepth As Double
        Dim NumButtons As Integer
        Dim ButtonWidth As Double
        Dim CollarSpread As Double
        Dim CollarPoint As Double
        Dim CollarWidth As Double
        Dim NotchDepth As Double
        Dim NotchAngle As Double
        Dim NotchWidth As Double
        Dim PeakDepth As Double
        Dim LapelWidth As Double
        Dim LapelAngle As Double
        Dim NotchPoint As Double
        Dim Armdrop As Double
        Dim ArmDropSetting As Double
        Dim SleeveGathers As Double
        Dim SleeveHemCir As Double
        Dim SleeveLength As Double
        Dim SleeveCapHeight As Double
        Dim SleeveHemWidth As Double
        Dim SleeveElbowCir As Double
        Dim SleeveElbowDepth As Double
        Dim SleevePleatWidth As Double
        Dim SleeveCapEase As Double
        Dim SleeveFlare As Integer
        Dim SleeveCuffWidth As Double
        Dim SleeveCuffLength As Double
        Dim CfExtension As Double
        Dim CbExtension As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim FTorsoDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim ShoulderDartPos As Double
        Dim BShoulderDartLength As Double
        Dim DartOverride As Double
        Dim SideArmPoint As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double
        Dim SSMove As Double
        Dim SsDrop As Double
        Dim CfDrop As Double
        Dim CbDrop As Double
        Dim FChestWidth As Double
        Dim FChestLevel As Double
        Dim BChestWidth As Double
        Dim BChestLevel As Double
        Dim FNeckDepth As Double
        Dim BNeckDepth As Double
        Dim NeckWidth As Double
        Dim NeckPoint As Double
        Dim NeckSplit As Double
        Dim FNeckHeight As Double
        Dim FNeckWidth As Double
        Dim BNeckHeight As Double
        Dim BNeckWidth As Double
        Dim FNeckPoint As Double
        Dim BNeckPoint As Double
        Dim FCrotchExt As Double
        Dim BCrotchExt As Double
        Dim FCrotchHeight As Double
        Dim FCrotchWidth As Double
        Dim BCrotchHeight As Double
        Dim BCrotchWidth As Double
        Dim PktDepth As Double
        Dim PktOpen As Double
        Dim BagDepth As Double
        Dim LPocketHeight As Double
        Dim LPocketWidth As Double
        Dim UPocketHeight As Double
        Dim UPocketWidth As Double
        Dim UFLapHeight As Double
        Dim UFlapWidth As Double
        Dim PantCuffWidth As Double
        ''' <summary>
        ''' PantHemCir, PantPanelWidth, PantFlare, FlareDepth, FrontHemDepth, BackHemDepth, Blousing
        ''' and TrainLength are Integers among Double neighbours, so the same rounding applies to
        ''' each of them.
        ''' </summary>
        Dim PantHemCir As Integer
        Dim KneeCir As Double
        Dim PantPanelWidth As Integer
        Dim PantFlare As Integer
        Dim KneeDepth As Double
        Dim PantHemMove As Double
        Dim ShortsInseamLength As Double
        Dim BeltWidth As Double
        Dim SkirtYokeDepth As Double
        Dim SkirtGathers As Double
        Dim HemFlare As Integer
        Dim WaistbandWidth As Double
        Dim ElasticWidth As Double
        Dim PleatWidth As Double
        Dim KickPleatHeight As Double
        Dim HipShape As Double
        Dim LowWaist As Double
        Dim HipDepth As Double
        Dim FlareDepth As Integer
        Dim StrapWidth As Double
        Dim RuffleLength As Double
        Dim RuffleWidth As Double
        Dim RuffleGathers As Double
        Dim GodetHeight As Double
        Dim GodetWidth As Double
        Dim PointDepth As Double
        Dim FrontHemDepth As Integer
        Dim BackHemDepth As Integer
        Dim Blousing As Integer
        Dim RaiseWaist As Double
        Dim SeamAll As Double
        Dim FacingWidth As Double
        Dim HemWidth As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim CrotchEase As Double
        Dim CfWaistDepth As Double
        Dim CbWaistDepth As Double
        Dim CasingWidth As Double
        Dim ShoulderSeam As Double
        Dim CrotchWidth As Double
        Dim CollarBandWidth As Double
        Dim CollarBandHeight As Double
        Dim YokeGathers As Double
        Dim TrainLength As Integer
        Dim LYokeDepth As Double
        Dim StretchType As Integer
        Dim PantyStretchType As Integer
        Dim FootLength As Double
        Dim CfLength As Double
        Dim DartWidth As Double
        Dim BraHeight As Double
        Dim BraCfWidth As Double
        Dim BraCfHeight As Double
        Dim BraCbHeight As Double
        Dim BraBand As Double
        Dim BraUnderarmHeight As Double
        Dim FStrapOffset As Double
        Dim BStrapOffset As Double
        Dim FStrapLength As Double
        Dim BStrapLength As Double
        ''' <summary>
        ''' The five BraStretchType and five BraStretchReduction fields are numbered 0 to 4, while
        ''' the pocket fields are numbered 1 to 8. Code that maps an index onto these fields must
        ''' start at 0 here.
        ''' </summary>
        Dim BraStretchType0 As Integer
        Dim BraStretchType1 As Integer
        Dim BraStretchType2 As Integer
        Dim BraStretchType3 As Integer
        Dim BraStretchType4 As Integer
        Dim StretchReduction As Double
        Dim FourWayStretchReduction As Double
        Dim PantyStretchReduction As Double
        Dim BraStretchReduction0 As Double
        Dim BraStretchReduction1 As Double
        Dim BraStretchReduction2 As Double
        Dim BraStretchReduction3 As Double
        Dim BraStretchReduction4 As Double
        Dim SideDartPos As Double
        ''' <summary>
        ''' These eight height and width pairs share the numbers 1 to 8 with Pocket1 to Pocket8 in
        ''' NewLibStyle. As separate fields they cannot be indexed, so picking one by number needs a
        ''' Select Case or a similar branch.
        ''' </summary>
        Dim PktHeight1 As Double
        Dim PktWidth1 As Double
        Dim PktHeight2 As Double
        Dim PktWidth2 As Double
        Dim PktHeight3 As Double
        Dim PktWidth3 As Double
        Dim PktHeight4 As Double
        Dim PktWidth4 As Double
        Dim PktHeight5 As Double
        Dim PktWidth5 As Double
        Dim PktHeight6 As Double
        Dim PktWidth6 As Double
        Dim PktHeight7 As Double
        Dim PktWidth7 As Double
        Dim PktHeight8 As Double
        Dim PktWidth8 As Double
    End Structure

    ''' <summary>
    ''' Every field is a String. Many names match Integer fields of NewLibStyle, but the lists
    ''' differ: this structure has LWaistline where NewLibStyle has LWaist, and adds SleeveLength,
    ''' SkirtLength, SheathLength, PantLength, BHemShape, StretchFactor, WaistDart, PantyStretch and
    ''' the BraStretch fields. Nothing here maps one structure onto the other.
    ''' </summary>
    Friend Structure NewStyleText
        Dim UStyle As String
        Dim LStyle As String
        Dim FNeckline As String
        Dim BNeckline As String
        Dim UClosure As String
        Dim LClosure As String
        Dim BClosure As String
        Dim FDarts As String
        Dim BDarts As String
        Dim LWaistline As String
        Dim LDarts As String
        Dim CollarStyle As String
        Dim CollarRollType As String
        Dim CollarStyleLine As String
        Dim ShawlType As String
        Dim NotchShape As String
        Dim LapelStyle As String
        Dim LapelShape As String
        Dim Lining As String
        Dim SleeveStyle As String
        Dim SleeveCuff As String
        Dim SleeveLength As String
        Dim SleeveGodetStyle As String
        Dim SleevePlacket As String
        Dim SleeveHemShape As String
        Dim RaglanStyle As String
        Dim SleevePleat As String
        Dim SleeveSeam As String
        Dim ULength As String
        Dim SkirtLength As String
        Dim SheathLength As String
        Dim PantLength As String
        Dim SkirtLenOption As String
        Dim SheathLenOption As String
        Dim PantLenOption As String
        Dim SleeveLenOption As String
        Dim LPocket As String
        Dim Pocket1 As String
        Dim Pocket2 As String
        Dim Pocket3 As String
        Dim Pocket4 As String
        Dim Pocket5 As String
        Dim Pocket6 As String
        Dim Pocket7 As String
        Dim Pocket8 As String
        Dim WaistFit As String
        Dim HemlineSweep As String
        Dim HemlineTreatment As String
        Dim HemShape As String
        Dim BHemShape As String
        Dim GodetStyle As String
        Dim InsetPleats As String
        Dim MidriffStyle As String
        Dim KimonoStyle As String
        Dim FWaistStyle As String
        Dim BWaistStyle As String
        Dim UYoke As String
        Dim LYoke As String
        Dim YokeSeam As String
        Dim YokeStyle As String
        Dim PantsHemline As String
        Dim PantLegStyle As String
        Dim CrotchCut As String
        Dim NumTiers As String
        Dim NumGores As String
        Dim CbBackStyle As String
        Dim PeplumStyle As String
        Dim SkirtWrapShape As String
        Dim SkirtFlounce As String
        Dim LeotardLegStyle As String
        Dim Silhouette As String
        Dim Styleline As String
        Dim TrainStyle As String
        Dim TrainWaist As String
        Dim TrainHemline As String
        Dim StretchFactor As String
        Dim DartStyle As String
        Dim FDartShape As String
        Dim BDartShape As String
        Dim WaistDart As String
        Dim PantyStretch As String
        Dim BraStretch0 As String
        Dim BraStretch1 As String
        Dim BraStretch2 As String
        Dim BraStretch3 As String
        Dim BraStretch4 As String
        Dim BraLowerBand As String
        Dim BraClosure As String
        Dim BraCupCut As String
        Dim StrapStyle As String
        Dim BraNumCupSeams As String
        Dim BraUpperCupStyle As String
        Dim BraBackStyle As String
        Dim BraCupShape As String
        Dim PantyStyle As String
        Dim LeotardStyle As String
        Dim CorsetTabs As String
        Dim InsetPanel As String
        Dim PanelStyle As String
    End Structure

    ''' <summary>
    ''' Each Allow flag is stored apart from its value (RotateAngle, HorzScale, VertScale, MaxTilt,
    ''' MoveIncrement), so a value can be non-zero while its flag is False. RotateAngle, the two
    ''' scales and MaxTilt are Integers, so an angle of 22.5 is rounded to 22 when stored; only
    ''' MoveIncrement keeps fractions.
    ''' </summary>
    Friend Structure NewConstraint
        Dim AllowCopy As Boolean
        Dim AllowFlip As Boolean
        Dim AllowHFlip As Boolean
        Dim AllowVFlip As Boolean
        Dim AllowRotate As Boolean
        Dim RotateAngle As Integer
        Dim AllowScale As Boolean
        Dim HorzScale As Integer
        Dim VertScale As Integer
        Dim AllowTilt As Boolean
        Dim MaxTilt As Integer
        Dim AllowMirror As Boolean
        Dim AllowMove As Boolean
        Dim MoveIncrement As Double
    End Structure
#End Region

#Region "Layout Settings"
    ''' <summary>
    ''' Most groups are a Style, Width and Color triple sharing a two-letter prefix. The NE, DH and
    ''' SY groups have only Width and Color, so there is no Style field to write for those three. On
    ''' a fresh instance every Color is Color.Empty, whose alpha is 0, so a pen made from it before
    ''' assignment draws nothing visible.
    ''' </summary>
    Friend Structure NewCameoObjectSettings
        Dim CEStyle As Integer
        Dim CEWidth As Integer
        Dim CEColor As Color
        Dim SEStyle As Integer
        Dim SEWidth As Integer
        Dim SEColor As Color
        Dim COStyle As Integer
        Dim COWidth As Integer
        Dim COColor As Color
        Dim IEStyle As Integer
        Dim IEWidth As Integer
        Dim IEColor As Color
        Dim GEStyle As Integer
        Dim GEWidth As Integer
        Dim GEColor As Color
        Dim GRStyle As Integer
        Dim GRWidth As Integer
        Dim GRColor As Color
        Dim STStyle As Integer
        Dim STWidth As Integer
        Dim STColor As Color
        Dim PLStyle As Integer
        Dim PLWidth As Integer
        Dim PLColor As Color

        Dim DEWidth As Integer
        Dim DEStyle As Integer
        Dim DEColor As Color

        Dim FEWidth As Integer
        Dim FEStyle As Integer
        Dim FEColor As Color

        Dim NEWidth As Integer
        Dim NEColor As Color

        Dim DHWidth As Integer
        Dim DHColor As Color

        Dim SYWidth As Integer
        Dim SYColor As Color
    End Structure

    ''' <summary>
    ''' Width and Height are both 0 until set. Dividing one Integer by the other with / gives NaN
    ''' for 0 / 0, while \ throws DivideByZeroException.
    ''' </summary>
    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    ''' <summary>
    ''' PrintScale is an Integer, so a fractional scale is rounded when stored.
    ''' </summary>
    Friend Structure NewPrintSettings
        Dim PrintScale As Integer
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        ''' <summary>
        ''' PrintMarkStyle is a Short, so it is limited to -32768 through 32767; CShort(40000)
        ''' throws OverflowException.
        ''' </summary>
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        Dim PrintMarks As Boolean
    End Structure

    ''' <summary>
    ''' Every field is a Boolean switch, and all are False on a fresh instance, so nothing is
    ''' selected until each is set. Names such as Width, Length and TopSelvage match NewLayout
    ''' fields, but here they hold only True or False, never the layout's values.
    ''' </summary>
    Friend Structure NewPrintInfo
        Dim LayoutName As Boolean
        Dim LayoutDate As Boolean
        Dim PrintData As Boolean
        Dim StyleNums As Boolean
        Dim SizeRanges As Boolean
        Dim Clients As Boolean
        Dim Rectangle As Boolean
        Dim Foldline As Boolean
        Dim Width As Boolean
        Dim Length As Boolean
        Dim TotalToPlace As Boolean
        Dim TotalPlaced As Boolean
        Dim TopSelvage As Boolean
        Dim BottomSelvage As Boolean
        Dim StripePlaid As Boolean
        Dim SpreadType As Boolean
        Dim MaterialName As Boolean
        Dim MaterialGroup As Boolean
        Dim Efficiency As Boolean
        Dim CompanyInfo As Boolean
        Dim Notes As Boolean
        Dim StyleNum As Boolean
        Dim StyleName As Boolean
        Dim StyleDate As Boolean
        Dim ClientName As Boolean
        Dim BaseSize As Boolean
        Dim Season As Boolean
    End Structure

    ''' <summary>
    ''' Justify is a Short with the same range as PrintMarkStyle. TextColor starts as Color.Empty
    ''' and FontName as Nothing until they are assigned.
    ''' </summary>
    Friend Structure NewTextSetting
        Dim TextHeight As Double
        Dim TextAngle As Double
        Dim FontName As String
        Dim Justify As Short
        Dim TextColor As Color
    End Structure

    ''' <summary>
    ''' Each of the eight Double measures has a Boolean of the same name prefixed with b;
    ''' HandleLength has no such flag. Values and flags are stored apart, so a measure keeps its
    ''' number while its flag is False.
    ''' </summary>
    Friend Structure NewAccessorySetting
        Dim Height As Double
        Dim Length As Double
        Dim Width As Double
        Dim Diameter As Double
        Dim Depth As Double
        Dim Circum As Double
        Dim OpenHeight As Double
        Dim OpenWidth As Double
        Dim bHeight As Boolean
        Dim bLength As Boolean
        Dim bWidth As Boolean
        Dim bDiameter As Boolean
        Dim bDepth As Boolean
        Dim bCircum As Boolean
        Dim bOpenHeight As Boolean
        Dim bOpenWidth As Boolean
        Dim HandleLength As Double
    End Structure

#End Region

#Region "Global Settings"
    ''' <summary>
    ''' udtGlobal is the single shared copy of these settings. Fields get only their type's zero
    ''' value, so iUnits, RoundUnits, WindowState, BodyType and ModuleType all start at 0, which the
    ''' field comments give as inches, no rounding, normal window, female and base pattern.
    ''' </summary>
    Friend Structure NewGlobalSetting
        Dim Program As String           ' Cameo, Autoseam, Acuplot
        Dim SkinName As String          ' MacOS, Office2016Colorful, Office2016Dark
        Dim ProgramTitle As String
        Dim ProgramShortName As String  ' short title in the dialogs' captions
        Dim LastUpdate As String        ' shown in the error log header
        Dim CameoModule As Integer      ' help module number (modLFLConstants)
        Dim iUnits As Integer         'select either inches(0) or cm(1) as the working unit
        ''' <summary>
        ''' dUnits starts at 0. Dividing a Double by it before it is set gives Infinity or NaN, not
        ''' an exception, so the wrong result passes on silently.
        ''' </summary>
        Dim dUnits As Double         'selected divisor inch fraction
        Dim sUnits As String          'selected units i.e. All of measurements are expressed in this unit
        Dim RoundUnits As Integer       'rounding for inch tolerance(0)=none, 1=1/16ths, 2=1/32nd, 3=1/64ths, 4=1/100ths(cm))
        Dim sUnitsAbr As String       'Abreviation for sUnits(i.e. cm or inch)
        Dim WindowState As Integer    'Maximized(2), normal(0)
        Dim LastOpenPath As String
        Dim LastSavePath As String
        Dim SaveFiles As Boolean    'determines if layout files should be saved at specified time
        Dim BodyType As Integer     'female(0) ; male(1) ; plus(2) ; maternity(3)
        Dim ModuleType As Integer   'base pattern(0) ; body/style measurement sheet (1)

        Dim RemindBackUp As Boolean     ' pop up a message to reminder user to backup file?
        Dim BackUpCount As Integer      ' keeps track of minute countdown to present user with database backup reminder
        Dim Upgraded As Boolean         ' has this database undergone the latest upgrade patch

        'Cad Settings
        Dim MeasLabelDefaults As Boolean 'save Measurement label default settings
        Dim LabelDefaults As Boolean 'save label default settings
        ''' <summary>
        ''' GuideColor starts as Color.Empty and GuideWidth at 0. SeamAll here is a separate Double
        ''' from NewStyleSetting.SeamAll and Defaults.SeamAll, and setting any one of the three
        ''' leaves the others unchanged.
        ''' </summary>
        Dim GuideColor As Color
        Dim GuideWidth As Integer
        Dim SeamAll As Double
    End Structure
#End Region

#Region "Optional Chart"
    ''' <summary>
    ''' The named lengths mix types: ShortLength, KneeLength, FloorLength, InseamLength, KneeDepth
    ''' and SideseamFloor are Integers, while ElbowLength, WristLength, UnderBust and HighHipCir are
    ''' Doubles. Meas1 to Meas10, MeasText1 to MeasText10 and DMeasText1 to DMeasText10 form ten
    ''' numbered triples of separate fields, so they cannot be indexed, and ten is the limit without
    ''' changing the structure.
    ''' </summary>
    Friend Structure NewOptionalChart
        Dim ShortLength As Integer
        Dim KneeLength As Integer
        Dim FloorLength As Integer
        Dim InseamLength As Integer
        Dim ElbowLength As Double
        Dim WristLength As Double
        Dim KneeDepth As Integer
        Dim UnderBust As Double
        Dim HighHipCir As Double
        Dim SideseamFloor As Integer
        Dim Meas1 As Double
        Dim Meas2 As Double
        Dim Meas3 As Double
        Dim Meas4 As Double
        Dim Meas5 As Double
        Dim Meas6 As Double
        Dim Meas7 As Double
        Dim Meas8 As Double
        Dim Meas9 As Double
        Dim Meas10 As Double
        Dim MeasText1 As String
        Dim MeasText2 As String
        Dim MeasText3 As String
        Dim MeasText4 As String
        Dim MeasText5 As String
        Dim MeasText6 As String
        Dim MeasText7 As String
        Dim MeasText8 As String
        Dim MeasText9 As String
        Dim MeasText10 As String
        Dim DMeasText1 As String
        Dim DMeasText2 As String
        Dim DMeasText3 As String
        Dim DMeasText4 As String
        Dim DMeasText5 As String
        Dim DMeasText6 As String
        Dim DMeasText7 As String
        Dim DMeasText8 As String
        Dim DMeasText9 As String
        Dim DMeasText10 As String
    End Structure
#End Region

#Region "Pattern Piece Info"
    ''' <summary>
    ''' Each per-piece array (PieceNames, PieceTypes, BodySide and the dart arrays) has a single
    ''' String twin prefixed with s. Nothing here converts between them, so changing an array
    ''' element leaves its twin as it was. NumPieces is separate from the array lengths, and
    ''' NumDarts holds Strings, so any count stored there must be converted before arithmetic.
    ''' </summary>
    Friend Structure NewPattern
        Dim StyleNum As String
        Dim NumPieces As Integer
        Dim PieceNames() As String
        Dim PieceTypes() As String
        Dim BodySide() As String
        Dim TagsDone As Integer
        Dim RulesDone As Integer
        Dim NumDarts() As String
        Dim CenterDart() As String
        Dim NeckDart() As String
        Dim ShoulderDart() As String
        Dim ArmscyeDart() As String
        Dim SideDart() As String
        Dim AboveWaistDart() As String
        Dim BelowWaistDart() As String
        Dim sPieceNames As String
        Dim sPieceTypes As String
        Dim sBodySide As String
        Dim sNumDarts As String
        Dim sCenterDart As String
        Dim sNeckDart As String
        Dim sShoulderDart As String
        Dim sArmscyeDart As String
        Dim sSideDart As String
        Dim sAboveWaistDart As String
        Dim sBelowWaistDart As String
    End Structure
#End Region

#Region "Object Settings"
    ''' <summary>
    ''' The ranges in the field comments below are not checked here, so a Layer of 0 or a Width of
    ''' 20 is stored as given; Type has no stated range at all.
    ''' </summary>
    Friend Structure NewObjectSetting
        Dim Layer As Integer      '1 through 99
        Dim Color As Color       'One of 256 colors
        Dim Style As Integer      'Solid =0, Dashed =1, Dash2 = 2, Dashdot = 3
        Dim Width As Integer      'Pixel width of object (1 through 10)
        Dim Type As Integer
    End Structure
#End Region

#Region "Report Data"
    ''' <summary>
    ''' All fields are Booleans and all are False on a fresh instance. StyleNum, StyleName and
    ''' CompanyInfo share names with NewPrintInfo fields but are separate flags held in a separate
    ''' global.
    ''' </summary>
    Friend Structure NewReportData
        Dim StyleNum As Boolean
        Dim StyleName As Boolean
        Dim DateCreated As Boolean
        Dim BodyType As Boolean
        Dim GarmentType As Boolean
        Dim Season As Boolean
        Dim StyleDescription As Boolean
        Dim PatternsList As Boolean
        Dim BaseSize As Boolean
        Dim SizeRange As Boolean
        Dim StyleVersion As Boolean
        Dim CompanyInfo As Boolean
    End Structure
#End Region

#Region "Stretch Types"
    ''' <summary>
    ''' Many field names repeat those of NewStyleSetting, such as SeamAll, ChestEase, FNeckHeight
    ''' and PantHemCir, yet they are separate fields in a separate global: udtDefault versus
    ''' udtLibSetting. Setting a value in one does not change the other, so both must be written
    ''' where both are read.
    ''' </summary>
    Friend Structure Defaults
        Dim GarmentType As Integer
        Dim InterfaceStyle As Integer
        Dim TopLengthName As String    'variable length names
        Dim SkirtLengthName As String
        Dim SheathLengthName As String
        Dim PantLengthName As String
        Dim SleeveLengthName As String
        Dim BackShoulderDartName As String
        Dim TopLenOption As Integer
        Dim SkirtLenOption As Integer
        Dim SheathLenOption As Integer
        Dim TopFinLength As Integer
        Dim PantsFinLength As Integer
        Dim SheathFinLength As Integer
        Dim FinLength As Integer
        Dim ShellFinLength As Integer
        Dim ShellPantLength As Integer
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
        ''' <summary>
        ''' ZeroEase is stored apart from ChestEase, WaistEase, HipEase and CrotchEase; setting it
        ''' True does not zero those Doubles.
        ''' </summary>
        Dim ZeroEase As Boolean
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
        Dim NeckSplit As Double
        Dim FNeckSplit As Double
        Dim BNeckSplit As Double
        Dim CollarWidth As Double
        Dim ArmDrop As Double
        Dim TummyAdj As Double
        Dim ShoulderHeight As Double
        Dim ShoulderLength As Double
        Dim ShoulderPoint As Double
        Dim FShoulderPoint As Double
        Dim BShoulderPoint As Double
        Dim SleeveCuffWidth As Double
        Dim SleeveCuffLength As Double
        Dim SleeveCapHeight As Double
        Dim SleeveElbowDepth As Double
        Dim SleeveElbowCir As Double
        Dim SleeveFlare As Integer
        Dim SleeveHemWidth As Double
        Dim SleeveGathers As Double
        Dim SleeveUnderarmLength As Double
        Dim SleeveLengthOption As Integer
        Dim SleeveHemCir As Double
        Dim FChestLevel As Double
        Dim FChestWidth As Double
        Dim BChestLevel As Double
        Dim BChestWidth As Double
        Dim HemFlare As Integer
        Dim FlareDepth As Integer

        Dim WaistbandWidth As Double
        Dim WaistFit As Integer
        Dim PantsFlare As Integer
        Dim PktOpen As Double
        Dim PktDepth As Double
        Dim BagDepth As Double
        Dim UFDartLength As Double
        Dim UBDartLength As Double
        Dim LFDartLength As Double
        Dim LBDartLength As Double
        Dim FDartPosition As Double
        Dim BDartPosition As Double
        Dim BTorsoDartPosition As Double
        Dim DartOverride As Double
        Dim DartWidth As Double
        Dim BShoulderDartLength As Double
        Dim ShldBust As Double
        Dim BustApex As Double
        Dim BDarts As Integer
        Dim NumFTorsoDarts As Integer
        Dim NumBTorsoDarts As Integer
        Dim NumFWaistDarts As Integer
        Dim NumBWaistDarts As Integer

        Dim SideArmPoint As Double
        Dim SideWaistPoint As Double
        Dim SideHipPoint As Double

        Dim NeckPieceType As Integer
        Dim PieceType As Integer
        Dim PantPieceType As Integer

        Dim SSMove As Double
        Dim PantHemMove As Double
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
        Dim PantHemCir As Integer
        ''' <summary>
        ''' PantKneeDepth and PantKneeWidth, KneeDepth and KneeWidth, and ShellKneeDepth and
        ''' ShellKneeWidth are three separate pairs of Doubles with no link between them.
        ''' </summary>
        Dim PantKneeDepth As Double
        Dim PantKneeWidth As Double
        Dim KneeDepth As Double
        Dim KneeWidth As Double
        Dim PantFlare As Integer
        Dim WildCut As Boolean
        Dim HipShape As Double

        Dim PantLengthOption As Integer
        Dim PantCrotchCut As Integer
        Dim CfExtension As Double
        Dim CbExtension As Double

        ''' <summary>
        ''' The length table mixes types: top, sheath, skirt and pant lengths are Integers, while
        ''' sleeve lengths and every hem value are Doubles. Copying a Double measurement into an
        ''' Integer length such as SkirtKneeLen rounds it with halves going to even, so 23.5 becomes
        ''' 24 and 22.5 becomes 22.
        ''' </summary>
        Dim TopWaistLen As Integer
        Dim TopHighHipLen As Integer
        Dim TopHipLen As Integer
        Dim TopMidThighLen As Integer
        Dim TopKneeLen As Integer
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
        ''' Notes and FitNotes are separate free-text Strings that start as Nothing.
        ''' </summary>
        Dim Notes As String
        Dim FitNotes As String
    End Structure
#End Region

#Region "Alpha Breakdown Codes for Library Styles"
    ''' <summary>
    ''' Each variable below is a module-level Friend field, so there is one copy for the whole
    ''' assembly, starting with every field at its zero value. Copying one to a local copies its
    ''' scalars but shares its arrays. For example, after Dim s = udtSizeRange, setting s.SizeCount
    ''' = 3 leaves udtSizeRange.SizeCount unchanged, but setting s.Sizes(0) = "M" also changes
    ''' udtSizeRange.Sizes(0).
    ''' </summary>
    Friend udtGlobal As NewGlobalSetting
    Friend udtSizeRange As NewSizeRange
    Friend udtStyle As NewStyle
    Friend udtPatterns As NewPattern
    Friend udtClient As NewClient
    Friend udtCompany As NewCompanyInfo
    Friend udtRuleTable As NewRuleTable
    Friend udtStripe As NewStripePlaid
    Friend udtVendor As NewVendor
    Friend udtMaterialSheet As NewStyleMaterials
    Friend udtMaterial As NewMaterial
    Friend udtSpecTemplate As NewSpecTemplate
    Friend udtSpecSheet As NewSpecTable
    Friend udtCosting As NewStyleCost
    Friend udtLayout As NewLayout
    Friend udtColor As NewColor
    Friend udtStyleSchedule As NewSchedule
    Friend udtDisplay As NewDisplayRes
    Friend udtOptionalChart As NewOptionalChart
    Friend udtText As NewTextSetting
    Friend udtPrint As NewPrintSettings
    Friend udtPrintInfo As NewPrintInfo
    Friend udtConstraint As NewConstraint
    ''' <summary>
    ''' objCameo and Obj do not use the udt prefix, but they are module-level globals like the rest,
    ''' with one shared copy each.
    ''' </summary>
    Friend objCameo As NewCameoObjectSettings
    Friend Obj As NewObjectSetting
    Friend udtReportData As NewReportData

    Friend udtLibStyle As NewLibStyle
    Friend udtLibSetting As NewStyleSetting
    Friend udtLibStyleText As NewStyleText
    Friend udtAccess As NewAccessorySetting
    ''' <summary>
    ''' New on a structure runs its implicit parameterless constructor, which gives the same
    ''' all-zero value as a declaration without New, so udtMeas starts out like the other globals.
    ''' </summary>
    Friend udtMeas As New Measures
    Friend udtDefault As Defaults
#End Region


End Module
