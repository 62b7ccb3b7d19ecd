''' <summary>
''' Holds program-wide state shared by every form: one module-level variable per kind of record,
''' each a value-type structure holding the current values of that kind. Because these are Friend
''' fields of a module, any form that writes one changes what every other form reads next. Assigning
''' one of them to a local copies its scalar fields. Array fields are references, though, so the
''' copy and the global still share the same arrays. Array fields start as Nothing and have to be
''' ReDim'd before they are indexed.
''' </summary>
Module modStructures


    ''' <summary>
    ''' Each variable holds a single value of its structure at a time, so assigning a new one
    ''' replaces it for every form at once.
    ''' </summary>
    Friend udtGlobal As NewGlobalSetting
    Friend udtFilePaths As NewFilePath
    Friend udtFormSettings As NewFormSettings
    Friend udtDisplay As NewDisplayRes
    Friend udtClient As NewClient
    Friend udtPrint As NewPrintSettings
    Friend udtCompany As NewCompanyInfo
    Friend udtShow As NewShowSettings
    Friend udtModules As NewInstalledModules
    Friend udtText As NewTextSetting
    Friend udtReminders As NewReminders
    Friend udtOptionalChart As NewOptionalChart
    Friend udtReportData As NewReportData

    ''' <summary>
    ''' Using New on a structure only sets every field to its default, so these two lines behave the
    ''' same as the declarations without New.
    ''' </summary>
    Friend Calc As New MeasCalculations
    Friend udtMeas As New Measures

    'Learning center articles
    Friend udtLearning As NewLearning

    ' Video tutorials
    Friend udtContents As NewContents
    Friend udtVideos As NewVideos
    Friend udtImagePath As NewImagePath

    Friend udtStyle As NewStyle
    Friend udtColor As NewColor
    Friend udtPatterns As NewPattern
    Friend udtStripe As NewStripePlaid
    Friend udtVendor As NewVendor
    Friend udtStyleSchedule As NewSchedule
    Friend udtMaterial As NewMaterial
    Friend udtLayout As NewLayout
    Friend udtSpecTemplate As NewSpecTemplate
    Friend udtSpecSheet As NewSpecTable
    Friend udtPatternSpecSheet As NewPatternSpecTable
    Friend udtCosting As NewStyleCost

    ''' <summary>
    ''' General program settings. String fields start as Nothing rather than an empty string,
    ''' Booleans as False and numbers as zero until something assigns them.
    ''' </summary>
    Friend Structure NewGlobalSetting
        Dim Program As String
        Dim ProgramTitle As String
        Dim ProgramShortName As String
        Dim FileExt As String
        Dim SkinName As String
        Dim ProgramLaunch As Boolean

        Dim LastUpdate As String
        Dim CameoModule As Integer
        Dim ProgramFlag As Integer
        Dim HelpModule As String
        Dim AdminPassword As String
        Dim AdminName As String
        Dim LicenseID As Integer
        Dim Password As String

        Dim LicensePW As String
        Dim ComputerID As Integer

        Dim Language As String
        Dim LaunchInstance As Boolean
        Dim BodyType As Integer
        Dim PatternType As Integer

        Dim Upgraded As Boolean
        Dim Assembly As String
        Dim Name As String
        Dim Email As String
        Dim Telephone As String

        Dim SessionCode As String
        Dim OptionalDataFlag As Boolean
        Dim MeasLabelDefaults As Boolean

        Dim ShowSuperTips As Boolean
        Dim TouchMode As Boolean
        Dim InterfaceStyle As Integer

        Dim ShowSloper As Boolean
        Dim HelpExpand As Boolean
        Dim OpenPDS As Boolean
        Dim OpenStyleName As String
        ''' <summary>
        ''' The unit setting is kept in several forms: an integer, a double, text and an
        ''' abbreviation, plus a rounding value. Nothing in this structure keeps them in step, so
        ''' code that changes the unit has to update each of them itself.
        ''' </summary>
        Dim iUnits As Integer
        Dim dUnits As Double
        Dim sUnits As String
        Dim RoundUnits As Integer
        Dim sUnitsAbr As String
    End Structure

    ''' <summary>
    ''' Separate open and save paths for reports and CAD files, plus a backup path. Each is a plain
    ''' string with no check here that the folder exists.
    ''' </summary>
    Friend Structure NewFilePath
        Dim ReportCurrPath As String
        Dim CurrPath As String
        Dim LastReportOpenPath As String
        Dim LastReportSavePath As String
        Dim LastCADOpenPath As String
        Dim LastCADSavePath As String
        Dim BackUpPath As String
    End Structure

    ''' <summary>
    ''' One folder path string per category of image.
    ''' </summary>
    Friend Structure NewImagePath
        Dim Settings As String
        Dim GuideSheets As String
        Dim ChartPhotos As String
        Dim Tech As String
        Dim Layouts As String
        Dim Temp As String
        Dim Summary As String
        Dim Measurements As String
        Dim Custom As String
        Dim Sketches As String
        Dim Styles As String
        Dim Patterns As String
    End Structure

    ''' <summary>
    ''' Window placement uses System.Drawing Size and Point values, while WindowState is kept as an
    ''' Integer rather than the FormWindowState enum.
    ''' </summary>
    Friend Structure NewFormSettings
        Dim WindowState As Integer
        Dim formMainSize As Size
        Dim formMainPt As Point
        Dim formDockerPt As Point
        Dim formHelpSize As Size
        Dim formHelpPt As Point
        Dim formTextPt As Point
        Dim formTapeMeasPt As Point

    End Structure

    ''' <summary>
    ''' Display width and height as whole numbers.
    ''' </summary>
    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    ''' <summary>
    ''' A pair of Double coordinates. Unlike System.Drawing.Point, which holds integers, it keeps
    ''' fractional positions.
    ''' </summary>
    Friend Structure Point2d
        Dim X As Double
        Dim Y As Double
    End Structure

    ''' <summary>
    ''' Contact record with the same address and contact fields as NewVendor. DateEntered is a
    ''' String, so any date sorting or comparison has to parse it first.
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

        Dim ChartActive As Boolean '3929

    End Structure

    ''' <summary>
    ''' Company details. Logo and Watermark are strings, not image objects.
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
        Dim Watermark As String
    End Structure

    ''' <summary>
    ''' Eleven Boolean flags, each named after a Double field of the same name in Measures, for
    ''' example BSlope here and BSlope there. Nothing in either structure links the flag to the
    ''' value.
    ''' </summary>
    Friend Structure MeasCalculations
        Dim BSlope As Boolean
        Dim Cf As Boolean
        Dim FWidth As Boolean
        Dim FSlope As Boolean
        Dim BustDepth As Boolean
        Dim BustPoint As Boolean
        Dim BraBustPt As Boolean
        Dim BraBustCir As Boolean
        Dim BustMound As Boolean
        Dim BustCurve As Boolean
        Dim BustRadius As Boolean
    End Structure

    ''' <summary>
    ''' One measurement chart. The numeric measurements are Doubles, while BraCupSize, Age and
    ''' DateEntered are Strings, so those are stored and compared as text.
    ''' </summary>
    Friend Structure Measures
        Dim ChartName As String

        Dim ChestCir As Double
        Dim Cb As Double
        Dim BWidth As Double
        Dim NeckCir As Double
        Dim WaistCir As Double
        Dim HipCir As Double
        Dim CrotchLength As Double
        Dim Height As Double
        Dim BraCupSize As String

        Dim Bicep As Double
        Dim ShWrist As Double
        Dim Age As String
        Dim UnderBust As Double
        Dim BustRadius As Double
        Dim BustDepth As Double
        Dim BustPoint As Double
        Dim BraBustPt As Double
        Dim BraBustCir As Double
        Dim BustCurve As Double
        Dim BustMound As Double
        Dim Cf As Double
        Dim FWidth As Double
        Dim ShLth As Double
        Dim FSlope As Double
        Dim BSlope As Double

        ''' <summary>
        ''' SeatedFigure, ChartActive, Units, ChartType and BodySide are stored with the chart
        ''' itself, so each chart carries its own Units value apart from the units fields in
        ''' udtGlobal.
        ''' </summary>
        Dim SeatedFigure As Boolean

        Dim DateEntered As String
        Dim Notes As String

        Dim ChartActive As Boolean '3929
        Dim Units As Integer
        Dim ChartType As Integer
        Dim SizeRange As String
        Dim BodySide As Integer

        ''' <summary>
        ''' Three photo fields held as strings, not image data.
        ''' </summary>
        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
    End Structure

    ''' <summary>
    ''' TextColor starts as Color.Empty until it is set, which is not the same as black.
    ''' </summary>
    Friend Structure NewTextSetting
        Dim FontName As String
        Dim TextHeight As Double
        Dim PrintText As Boolean
        Dim TextColor As System.Drawing.Color
    End Structure

    ''' <summary>
    ''' PrintMarks also exists in NewReminders. The two are separate fields, and setting one does
    ''' not change the other.
    ''' </summary>
    Friend Structure NewPrintSettings
        Dim PrintScale As Integer
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean

        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        Dim PrintMarkStyle As Short

        Dim PrintSetup As Boolean
        Dim PrintMarks As Boolean

    End Structure

    ''' <summary>
    ''' Eight Boolean flags, one per module. All start False, so a module counts as absent until
    ''' something sets its flag.
    ''' </summary>
    Friend Structure NewInstalledModules
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim VELROVEX As Boolean
        Dim CYVERA As Boolean
        Dim VELSANIA As Boolean
        Dim BLB As Boolean
        Dim FENTEVEX As Boolean
    End Structure

    ''' <summary>
    ''' List filter settings. ShowFrom and ShowTo are Date value types, so they start at
    ''' Date.MinValue rather than Nothing.
    ''' </summary>
    Friend Structure NewShowSettings
        Dim ShowAllClients As Boolean
        Dim ShowAllCharts As Boolean
        Dim ShowAllVendors As Boolean
        Dim ShowMaterialType As String
        Dim ShowMaterialGroup As String
        Dim ShowView As Integer
        Dim ShowBodyType As Integer
        Dim ShowSeason As String
        Dim ShowGarmentType As String
        Dim ShowPatternSheets As Boolean
        Dim ShowNoPatternSheets As Boolean
        Dim ShowSpecSheets As Boolean
        Dim ShowNoSpecSheets As Boolean
        Dim StylesExpand As Boolean
        Dim ShowTo As Date
        Dim ShowFrom As Date
    End Structure

    ''' <summary>
    ''' One Boolean per item a style report can include, each False until set.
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

    ''' <summary>
    ''' Each Boolean starts False, so every reminder is off until set. Reminder is a separate
    ''' Integer.
    ''' </summary>
    Friend Structure NewReminders
        Dim PrintNoSeams As Boolean
        Dim PrintMarks As Boolean
        Dim CheckUpdate As Boolean
        Dim PrintPDF As Boolean
        Dim TakeMeas As Boolean
        Dim Reminder As Integer
    End Structure

    ''' <summary>
    ''' One style record. The garment type is kept twice, as text in sGarmentType and as a number in
    ''' iGarmentType, and the two are assigned separately.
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
        ''' Grading state: a general GradeMethod number plus CGR and MGR flags, each with its own
        ''' done flag and table name string.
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
        Dim LayoutSaved As Boolean 'SU 4051-4052

        ' Stage Flags
        Dim PatternSheet As Boolean
        Dim SpecSheet As Boolean
        Dim SewingSpecSheet As Boolean
        Dim CostSheet As Boolean
        Dim PatternSpecSheet As Boolean
        Dim Schedule As Boolean

        Dim Sketch As String
        Dim TechDrawing As String

        Dim Colors As String
        ''' <summary>
        ''' Colors is a single String here, while NewColor keeps its colors in arrays.
        ''' </summary>
        Dim ColorPaletteName As String

        Dim Notes As String

        ' Upgrade Flag
        Dim Upgraded As Boolean

    End Structure

    ''' <summary>
    ''' Layout record. SpreadType is a Boolean here, an Integer in NewStripePlaid and a String in
    ''' NewMaterial, so values cannot be copied between them without conversion.
    ''' </summary>
    Friend Structure NewLayout
        Dim StyleNum As String
        Dim LayoutName As String
        Dim MaterialCode As String
        Dim Length As Double
        Dim Width As Double
        Dim Group As String
        ''' <summary>
        ''' TopSelvage and BottomSelvage repeat the NewMaterial fields of the same names as separate
        ''' copies.
        ''' </summary>
        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        Dim SpreadType As Boolean
        Dim StripePlaid As String
        Dim DateSaved As String
    End Structure

    ''' <summary>
    ''' Vendor record. VendorActive starts False, so a new record is inactive until set.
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
    ''' Optional chart values. The Integer fields hold positions counted from 0, while ElbowLength,
    ''' WristLength, UnderBust and HighHipCir are Doubles, so the two groups are not
    ''' interchangeable.
    ''' </summary>
    Friend Structure NewOptionalChart
        ' 1 less than # of lines, numbered 0-9
        Dim ShortLength As Integer
        Dim KneeLength As Integer
        Dim FloorLength As Integer
        Dim InseamLength As Integer
        Dim ElbowLength As Double
        Dim WristLength As Double
        Dim KneeDepth As Integer
        Dim UnderBust As Double
        Dim SideseamFloor As Integer
        Dim HighHipCir As Double

        ' Creative measures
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

        ''' <summary>
        ''' Meas1 to Meas10, MeasText1 to MeasText10 and DMeasText1 to DMeasText10 form three sets
        ''' of ten fields numbered alike, for example Meas3, MeasText3 and DMeasText3. They are
        ''' separate fields, not arrays, so code cannot loop over them by index.
        ''' </summary>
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

        'Creative measures Descriptions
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

    ''' <summary>
    ''' Twelve Boolean filters: All plus one flag per topic. NewContents has a similar set with Meas
    ''' and Print in place of Printing and Projects, and NewVideos adds Projects to that set, so
    ''' code that copies between them has to map the fields by name.
    ''' </summary>
    Friend Structure NewLearning

        Dim All As Boolean
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim LYT As Boolean
        Dim LFL As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim Specs As Boolean
        Dim Libraries As Boolean
        Dim Printing As Boolean
        Dim Projects As Boolean

    End Structure

    Friend Structure NewContents

        Dim All As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim PDS As Boolean
        Dim GRD As Boolean
        Dim MTF As Boolean
        Dim LYT As Boolean
        Dim LFL As Boolean
        Dim Libraries As Boolean
        Dim Specs As Boolean
        Dim Meas As Boolean
        Dim Print As Boolean

    End Structure

    Friend Structure NewVideos

        Dim All As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim PDS As Boolean
        Dim GRD As Boolean
        Dim MTF As Boolean
        Dim LYT As Boolean
        Dim LFL As Boolean
        Dim Libraries As Boolean
        Dim Specs As Boolean
        Dim Meas As Boolean
        Dim Print As Boolean
        Dim Projects As Boolean
    End Structure

    ''' <summary>
    ''' Stripe or plaid definition. StripeWidth, StripeLength, LengthColor and WidthColor start as
    ''' Nothing until ReDim'd. NumHorzStripes and NumVertStripes are stored apart from the array
    ''' lengths, so code that resizes the arrays has to update the counts as well.
    ''' </summary>
    Friend Structure NewStripePlaid
        Dim StripePlaidName As String
        Dim StripeRepeatWidth As Double
        Dim StripeRepeatLength As Double

        Dim StripeFWidth As Double
        Dim StripeFLength As Double

        Dim StripeWidth() As Double        ' store widths from pattern center point
        Dim StripeLength() As Double       ' store lengths from pattern center point

        ' spread type
        Dim SpreadType As Integer

        Dim LengthColor() As System.Drawing.Color
        Dim WidthColor() As System.Drawing.Color

        ' 11OCT11
        Dim NumHorzStripes As Integer
        Dim NumVertStripes As Integer

    End Structure

    ''' <summary>
    ''' Color palette. NumColors is stored separately from the lengths of the Color, ColorCode and
    ''' ColorName arrays, which all start as Nothing.
    ''' </summary>
    Friend Structure NewColor
        Dim Name As String
        Dim NumColors As Integer
        Dim Color() As System.Drawing.Color
        Dim ColorCode() As String      ' stores active colors
        Dim ColorName() As String      ' stores color names
    End Structure

    ''' <summary>
    ''' Material record. Width, Weight, the selvages, Price, Quantity and QuantityLeft are Doubles,
    ''' while Direction, SpreadType and DatePurchased are Strings.
    ''' </summary>
    Friend Structure NewMaterial
        Dim Active As Boolean
        Dim Type As String             ' wovens, knits, fleece etc.
        Dim Code As String             ' unique material #
        Dim Name As String             ' name of fabric
        Dim Group As String            ' group fabric belongs to
        Dim Construction As String     ' jersey, poplin, whatever
        Dim Description As String
        Dim Colors As String
        Dim Fibers As String           ' % cotton, poly etc
        Dim Width As Double            ' pick up out of DB
        Dim Weight As Double           ' weight out of DB
        Dim TopSelvage As Double       ' out of DB
        Dim BottomSelvage As Double    ' out of DB
        Dim Direction As String        ' pick from list or show order from DB
        Dim SpreadType As String
        Dim Length As Double
        Dim Size As Double             ' full size

        Dim ColorName As String        ' color name for this file
        Dim ShowStripePlaid As Boolean
        Dim StripePlaidName As String

        Dim ImageName As String        ' jpeg of fabric
        Dim VendorName As String       ' associated vendor
        Dim Price As Double
        Dim Quantity As Double
        Dim QuantityLeft As Double
        Dim Units As String
        Dim DatePurchased As String
    End Structure

    ''' <summary>
    ''' Cost sheet. The 0 and 1 suffix pairs run through every cost line down to Finishing, while
    ''' the totals below are single fields.
    ''' </summary>
    Friend Structure NewStyleCost
        Dim Name As String          ' filename - view or type
        Dim Comments As String      ' description of file
        Dim DateCreated As String    ' date created

        Dim EditFlag As Boolean     ' are we creating a new sheet or editing an existing

        ' Labor and Overhead  columns 1 and 2 - 0 & 1
        ' costs per pattern
        Dim Patterns0 As Double
        Dim Patterns1 As Double

        ' Costs per Fitting
        Dim Fitting0 As Double
        Dim Fitting1 As Double

        ' Costs per Sample - they are the same as fitting 
        ' when the sample is approved for size set the fitting 
        ' flag to 0, and fill in the remaining size set as cut and 
        ' sewn multiply by the difference from the original fitting
        Dim Sample0 As Double
        Dim Sample1 As Double

        ' Costs per Fabric
        Dim Fabric0 As Double
        Dim Fabric1 As Double

        ' Costs per Layout
        Dim Layout0 As Double
        Dim Layout1 As Double

        Dim Cutting0 As Double
        Dim Cutting1 As Double

        Dim Sewing0 As Double
        Dim Sewing1 As Double

        Dim Finishing0 As Double
        Dim Finishing1 As Double

        ' totals for rows 1 and 2
        Dim MaterialsCost As Double
        Dim ILabor As Double
        Dim DLabor As Double
        Dim ICosts As Double
        Dim TotalMfgCost As Double
        Dim Margin As Double
        Dim WholesalePrice As Double

        ''' <summary>
        ''' MaterialCount is kept apart from the six material arrays, which start as Nothing.
        ''' Quantity, price and subtotal are Strings, so values such as "2.5" and "4.00" have to be
        ''' parsed before a subtotal can be computed.
        ''' </summary>
        Dim MaterialCount As Integer
        Dim MaterialGroup() As String
        Dim MaterialName() As String
        ' 8-27-09
        Dim MaterialQuantity() As String
        Dim MaterialUnits() As String
        Dim MaterialPrice() As String
        Dim MaterialSubTotal() As String

    End Structure

    ''' <summary>
    ''' Schedule rows stored as five arrays with no count field, so anything that needs the row
    ''' count reads it from the array bounds. UseDate is Boolean, while the dates are Strings.
    ''' </summary>
    Friend Structure NewSchedule
        Dim Target() As String
        Dim Actual() As String
        Dim By() As String
        Dim Milestone() As String
        Dim UseDate() As Boolean
    End Structure

    ''' <summary>
    ''' Pattern piece data. The three piece arrays and the eight dart arrays start as Nothing and
    ''' are stored apart from NumPieces, so resizing them and setting NumPieces go together.
    ''' </summary>
    Friend Structure NewPattern
        Dim StyleNum As String          ' pattern style number

        ' NumPieces are numbered 0-1 less than number of pieces in pattern
        Dim NumPieces As Integer       ' total number of pattern pieces

        Dim PieceNames() As String
        Dim PieceTypes() As String
        Dim BodySide() As String

        Dim TagsDone As Integer
        Dim RulesDone As Integer

        Dim NumDarts() As Integer
        Dim CenterDart() As Integer
        Dim NeckDart() As Integer
        Dim ShoulderDart() As Integer
        Dim ArmscyeDart() As Integer
        Dim SideDart() As Integer
        Dim AboveWaistDart() As Integer
        Dim BelowWaistDart() As Integer
    End Structure

    ''' <summary>
    ''' Pattern spec sheet. PatternCount and TrimCount are stored apart from the seven pattern
    ''' arrays and the six trim arrays. Quantities and sizes are Strings and have to be parsed
    ''' before any arithmetic.
    ''' </summary>
    Friend Structure NewPatternSpecTable
        Dim Name As String              ' filename and style number
        Dim BodyType As Integer
        Dim PatternCount As Integer ' # of patterns in spec sheet
        Dim TrimCount As Integer    ' # of trims

        Dim DateCreated As String

        ' Array of strings to hold all the input values
        Dim PieceNames() As String
        Dim MaterialGroup() As String
        Dim MaterialName() As String
        Dim PatternQty() As String
        Dim PatternCut() As String
        Dim PatternComments() As String
        Dim PatternFuse() As String

        Dim TrimName() As String
        Dim TrimQty() As String
        Dim TrimSize() As String        ' square inches or length
        Dim TrimUnits() As String
        Dim TrimSizeUnits() As String
        Dim TrimComments() As String

        ''' <summary>
        ''' Image1 to Image3 and PatternsImage are the same four fields NewSpecTable has, set
        ''' separately for each kind of sheet.
        ''' </summary>
        Dim Image1 As String        ' store back views that aren't image files
        Dim Image2 As String
        Dim Image3 As String
        Dim PatternsImage As Boolean ' representative side: front or back

        Dim Comments As String

        ' used to alert user of changes - show this in nav
        Dim EditFlag As Boolean

    End Structure

    ''' <summary>
    ''' Spec template set. Count goes with Templates and SpecDescCount with SpecDesc, and each count
    ''' is stored apart from its array.
    ''' </summary>
    Friend Structure NewSpecTemplate
        Dim Name As String          ' filename - view or type
        Dim Count As Integer        ' how many spec sheets in style
        Dim Templates() As String   ' first sketchpt of each spec sheet

        Dim SpecDesc() As String    ' describes amount of spec sheets found in style
        Dim SpecDescCount As Integer    ' number of spec descriptions

        Dim EditFlag As Boolean

    End Structure

    ''' <summary>
    ''' Spec sheet table. iBaseSize is the zero-based position of BaseSize within Sizes. With Sizes
    ''' holding "S", "M", "L" and BaseSize "M", iBaseSize is 1 and SizeCount is 3. BaseSize and
    ''' iBaseSize are assigned separately and have to agree.
    ''' </summary>
    Friend Structure NewSpecTable
        Dim Name As String              ' filename and style number
        Dim Type As Integer           ' Pattern(1) or Specs(0)
        Dim DateCreated As String   ' date created

        Dim BaseSize As String      ' BaseSize size as text
        Dim iBaseSize As Integer    ' index into array
        Dim SizeCount As Integer    ' # of sizes in array
        Dim Sizes() As String       ' array of strings to hold each of the size info
        Dim Image1 As String        ' store back views that aren't image files
        Dim Image2 As String
        Dim Image3 As String
        Dim PatternsImage As Boolean ' representative side: front or back

        Dim Comments As String

        ' used to alert user of changes - show this in nav
        Dim EditFlag As Boolean
    End Structure

End Module
