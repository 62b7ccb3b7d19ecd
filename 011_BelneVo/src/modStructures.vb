''' <summary>
''' Holds the program-wide state as Friend module fields, so every form and module in the assembly
''' reads and writes the same single copy. Each field is an instance of one of the structures
''' declared below. The structures are value types with public fields and no methods, so they only
''' carry data: settings, measurement charts, style and pattern records, paths, colors and print
''' options. Because they are value types, assigning a module field to a local variable copies it,
''' but any array field inside the copy still refers to the same array object.
''' </summary>
Module modStructures
    ''' <summary>
    ''' Declaring a structure variable As New gives the same result as declaring it without New:
    ''' every field starts at its type's default, so numbers are 0, Booleans False, and strings and
    ''' arrays Nothing. Writing udtMeas.ChestCir = 36 changes the shared value, but Dim m = udtMeas
    ''' followed by m.ChestCir = 36 changes only the local copy m.
    ''' </summary>
    Friend udtGlobal As NewGlobalSetting, udtBaseMeas As New Measures, udtMeas As New Measures, Calc As New MeasCalculations
    Friend udtRuleTable As NewRuleTable, udtPrintInfo As NewPrintInfo, udtShow As NewShowSetting, udtDisplay As NewDisplayRes
    Friend udtText As NewTextSetting, Obj As NewObjectSetting, udtSpecTable As NewSpecTable
    Friend udtModules As NewInstalledModules, udtStyle As NewStyle, udtPatterns As NewPattern
    Friend udtFilePaths As NewFilePath, udtFormSettings As NewFormSettings, udtClient As NewClient
    Friend udtPrint As NewPrintSettings, udtCompany As NewCompanyInfo, udtReminders As NewReminders, udtOptionalChart As NewOptionalChart
    Friend udtLearning As NewLearning, udtContents As NewContents, udtVideos As NewVideos
    Friend objCameo As NewCameoObjectSettings, SelFilter As NewSelectionFilter, udtImagePath As NewImagePath
    Friend udtLayout As NewLayout, udtSizeRange As NewSizeRange

    ''' <summary>
    ''' Fields declared with Dim inside a Structure are Public, so any code that can reach a
    ''' structure variable can change any of its fields; the same holds for every structure in this
    ''' module.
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
        Dim ShowSloper As Boolean
        Dim OpenExpand As Boolean
        Dim SaveExpand As Boolean
        Dim sYdUnits As String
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
        Dim Name As String
        Dim Email As String
        Dim Telephone As String
        Dim SessionCode As String
        Dim OptionalDataFlag As Boolean
        Dim MeasLabelDefaults As Boolean
        Dim ShowSuperTips As Boolean
        Dim TouchMode As Boolean
        Dim InterfaceStyle As Integer
        Dim HelpExpand As Boolean
        Dim OpenPDS As Boolean
        Dim OpenStyleName As String
        ''' <summary>
        ''' The five unit fields describe one choice and must agree. iUnits 0 goes with dUnits 1,
        ''' sUnits Inches and sUnitsAbr in, while iUnits 1 goes with dUnits 2.54, sUnits Centimeters
        ''' and sUnitsAbr cm. Nothing in the structure enforces this, so code that changes one of
        ''' them must set the others too.
        ''' </summary>
        Dim iUnits As Integer                        ' 0 = Inches, 1 = Centimeters
        ''' <summary>
        ''' At 2.54 centimeters per inch, a 10 inch length corresponds to 25.4 centimeters; with
        ''' inches the factor 1 leaves values unchanged.
        ''' </summary>
        Dim dUnits As Double                         ' 1 for Inches and 2.54 for Centimeters
        Dim sUnits As String                         ' Inches or Centimeters
        ''' <summary>
        ''' This is a count of decimal places, so a value of 2 keeps 25.456 as 25.46.
        ''' </summary>
        Dim RoundUnits As Integer                    ' Number of decimal places to round to
        Dim sUnitsAbr As String                      ' Abbreviation for Units (in or cm)
    End Structure

    Friend Structure NewRuleTable
        Dim TableName As String                            'File name for table
        Dim BaseName As String                            'Company name to which table applies
        Dim ClientName As String
        ''' <summary>
        ''' Held as an Integer, so the grading increment cannot carry a fractional part.
        ''' </summary>
        Dim GradeUnits As Integer                            'Size of basic grading increment
        ''' <summary>
        ''' The array starts as Nothing and needs ReDim DartTypes(7) so that all eight indices from
        ''' 0 through 7 listed below exist; indexing it before that raises a NullReferenceException.
        ''' </summary>
        Dim DartTypes() As Boolean        'This defines the dart types supported
        '0=NoDarts          2=NeckDart          4=ArmscyeDart       6=AboveWaistDart
        '1=CenterDart       3=ShoulderDart      5=SideDart          7=BelowWaistDart
        Dim TableType As String
        Dim Notes As String
    End Structure

    ''' <summary>
    ''' Its seven Boolean flags have the same names as seven Double fields of Measures, from
    ''' BustDepth through BustCurve. Calc holds the single shared set of these flags.
    ''' </summary>
    Friend Structure MeasCalculations
        Dim BustDepth As Boolean
        Dim BustPoint As Boolean
        Dim BraBustPt As Boolean
        Dim BraBustCir As Boolean
        Dim BustRadius As Boolean
        Dim BustMound As Boolean
        Dim BustCurve As Boolean
    End Structure

    ''' <summary>
    ''' Contains only strings, numbers and Booleans and no arrays, so assigning one Measures value
    ''' to another, as between udtBaseMeas and udtMeas, copies every field and leaves the two
    ''' independent.
    ''' </summary>
    Friend Structure Measures
        Dim ChartName As String
        Dim WomensChartName As String
        Dim MensChartName As String
        Dim ChildsChartName As String
        Dim ChestCir As Double                 ' Chest circumference
        Dim Cb As Double                       ' Cervical to Bust Point
        Dim BWidth As Double                   ' Bust Width
        Dim NeckCir As Double                  ' Neck circumference
        Dim WaistCir As Double                 ' Waist circumference
        Dim HipCir As Double                   ' Hip Height Circumference
        Dim CrotchLength As Double             ' Crotch Length
        Dim Height As Double                   ' Garment Height
        Dim BraCupSize As String               ' Bra Size
        Dim Bicep As Double                    ' Bicep Circumference
        Dim ShWrist As Double                  ' Shoulder to Elbow to Wrist
        Dim SeatedFigure As Boolean            ' True/False - Seated
        Dim Age As String
        Dim Cf As Double                       ' Cervical to front waist
        Dim FWidth As Double                   ' Front Shoulder Width
        Dim FSlope As Double                   ' Front Shoulder Slope
        Dim ShLth As Double                    ' Shoulder Length
        Dim BSlope As Double                   ' Back Shoulder Slope
        Dim UnderBust As Double                ' Under Bust Circumference
        Dim BustRadius As Double               ' Bust Radius
        Dim BustDepth As Double                ' Bust Depth
        Dim BustPoint As Double                ' Bust point
        Dim BraBustPt As Double                ' Bra to bust point measurement
        Dim BraBustCir As Double               ' Bra Bust Point Circumference
        Dim BustCurve As Double                ' Bust point to bust point curve
        Dim BustMound As Double
        ''' <summary>
        ''' Dates are held as text, so nothing checks their format on assignment. Comparing two of
        ''' them as strings orders them by characters, not by calendar date.
        ''' </summary>
        Dim DateEntered As String              ' Date
        Dim Notes As String                    ' Pertinent notes
        Dim ChartActive As Boolean             ' True: Chart active, false: Chart has been deleted
        Dim Units As Integer                   ' Units used when input
        ''' <summary>
        ''' A new Measures value has ChartType 0, the first type listed below, so an unassigned
        ''' chart cannot be told apart from that type.
        ''' </summary>
        Dim ChartType As Integer
        ' 0 - Cameo Measure Chart, 
        ' 1 - Master, 
        ' 2 - New Size Range, 
        ' 3 - Fit, 
        ' 4 - Client, 
        ' 5 - Size Specs, 
        ' 6 - Photo Specs, 
        ' 7 - 1/2 Scale, 
        ' 8 - Cameo Measure Chart with photo
        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
    End Structure

    ''' <summary>
    ''' Uses Double coordinates, unlike System.Drawing.Point, which holds Integers, so fractional
    ''' positions keep their precision.
    ''' </summary>
    Friend Structure Point2d
        Dim X As Double
        Dim Y As Double
    End Structure

    Friend Structure NewPattern
        ''' <summary>
        ''' NumPieces is stored apart from the per-piece arrays, and nothing here ties it to their
        ''' lengths. Those arrays start as Nothing and have to be sized before any element is read
        ''' or written.
        ''' </summary>
        Dim NumPieces As Integer                            ' Number of graded pieces for current style
        ''' <summary>
        ''' Because arrays are references, Dim p = udtPatterns then p.PieceNames(0) = "X" also
        ''' changes udtPatterns.PieceNames(0). By contrast, ReDim p.PieceNames(5) gives p a new
        ''' array and leaves udtPatterns unchanged.
        ''' </summary>
        Dim PieceNames() As String                  ' The name of each piece on the drawing
        Dim PieceTypes() As String                  ' Type of each piece on the drawing
        ''' <summary>
        ''' Zero, the default for each element of a newly sized Integer array, means None, so a
        ''' piece whose side is never set reads as neither front nor back.
        ''' </summary>
        Dim BodySide() As Integer                  ' Side of the garment - front, back, none
        '0 - None, 1- Front, 2 - Back
        Dim TagsDone As Integer                             ' dimension tags have been placed on the drawing
        Dim NumDarts() As Integer
        ''' <summary>
        ''' The seven dart arrays are in the same order as dart kinds 1 through 7 listed for
        ''' NewRuleTable.DartTypes, from Center to BelowWaist. Each is a separate array that can be
        ''' sized on its own.
        ''' </summary>
        Dim CenterDart() As Integer                             'Center Darts
        Dim NeckDart() As Integer                               'Neck Darts
        Dim ShoulderDart() As Integer                           'Shoulder Darts
        Dim ArmscyeDart() As Integer                            'Armscye  Darts
        Dim SideDart() As Integer                               'Side Darts
        Dim AboveWaistDart() As Integer                         'Above waist Darts
        Dim BelowWaistDart() As Integer                         'Below Waist Darts
    End Structure

    Friend Structure NewPrintInfo
        Dim PrintData As Boolean
        Dim StyleNum As Boolean
        Dim StyleName As Boolean
        Dim StyleDate As Boolean
        Dim ClientName As Boolean
        Dim BaseSize As Boolean
        Dim Season As Boolean
        Dim CompanyInfo As Boolean
        Dim Notes As Boolean
    End Structure

    ''' <summary>
    ''' Sizes and Colors are separate arrays, with nothing pairing their elements except position.
    ''' SizeCount and iBaseSize are plain Integers that nothing checks against the array bounds.
    ''' </summary>
    Friend Structure NewSizeRange
        Dim SizeRangeName As String
        Dim BaseSizeName As String
        Dim iBaseSize As Integer
        Dim Sizes() As String
        ''' <summary>
        ''' Elements of a newly sized Colors array are Color.Empty, whose IsEmpty is True, until
        ''' they are assigned.
        ''' </summary>
        Dim Colors() As Color
        Dim SizeCount As Integer
    End Structure

    ''' <summary>
    ''' SizeNames starts as Nothing and SizeCount as 0, so an empty table has no array at all rather
    ''' than a zero-length one. Code that reads it must test for Nothing before using
    ''' SizeNames.Length.
    ''' </summary>
    Friend Structure NewSpecTable
        Dim TableName As String                     'File name for table
        Dim BaseSize As String
        Dim SizeCount As Integer                             'Number of sizes in table
        Dim SizeNames() As String                   'Names of sizes in range
        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
        Dim Comments As String    ' Comments for the table
    End Structure

    Friend Structure NewStyle
        Dim StyleNum As String
        Dim StyleName As String
        Dim ClientName As String
        ''' <summary>
        ''' A new NewStyle has StyleType 0, which is none of the four listed codes, so an unset
        ''' style type can be told apart from Other (1).
        ''' </summary>
        Dim StyleType As Integer
        ' 1 = Other
        ' 2 = Standard
        ' 3 = A-Line
        ' 4 = Shift
        Dim Season As String
        Dim sGarmentType As String
        Dim iGarmentType As Integer
        Dim SizeRange As String
        Dim Description As String
        Dim DateCreated As String
        Dim StyleActive As Boolean
        ''' <summary>
        ''' Here the default 0 does have a listed meaning, so a freshly created style reads as not
        ''' yet graded.
        ''' </summary>
        Dim GradeMethod As Integer
        ' 0 – No grading has been done
        ' 1 – Grade by RuleTable
        ' 2 – Grade by MultipleRuleTable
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
        Dim Colors As String
        Dim ColorPaletteName As String
        Dim Notes As String
        Dim Upgraded As Boolean
    End Structure

    ''' <summary>
    ''' NewLearning, NewContents and NewVideos are independent structures with overlapping flag
    ''' names, but their sets differ. Only NewContents and NewVideos have Meas, and only NewLearning
    ''' has Printing, so a flag added to one does not appear in the others.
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
        Dim Projects As Boolean
        Dim Printing As Boolean
    End Structure

    ''' <summary>
    ''' All seven paths are separate strings that start as Nothing. The open and save paths for
    ''' reports and for CAD are four independent fields, so setting one leaves the others unchanged.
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
    ''' Twelve separate folder strings, all Nothing in a new value until they are assigned.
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
    ''' Several positions and sizes are stored twice: once as separate X and Y or Width and Height
    ''' Integers, and again as a Point or Size. Nothing keeps each pair in agreement, so assigning
    ''' formMainX does not update formMainPt.
    ''' </summary>
    Friend Structure NewFormSettings
        Dim WindowState As Integer
        Dim formMainWidth As Integer
        Dim formMainHeight As Integer
        Dim formMainSize As System.Drawing.Size
        Dim formMainX As Integer
        Dim formMainY As Integer
        Dim formMainPt As System.Drawing.Point
        Dim formDockerX As Integer
        Dim formDockerY As Integer
        Dim formDockerPt As System.Drawing.Point
        Dim formHelpWidth As Integer
        Dim formHelpHeight As Integer
        Dim formHelpSize As System.Drawing.Size
        Dim formHelpX As Integer
        Dim formHelpY As Integer
        Dim formHelpPt As System.Drawing.Point
        Dim formTextX As Integer
        Dim formTextY As Integer
        Dim formTextPt As System.Drawing.Point
        Dim formTapeMeasX As Integer
        Dim formTapeMeasY As Integer
        Dim formTapeMeasPt As System.Drawing.Point
    End Structure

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
        ''' This flag is separate from the field of the same name in Measures; setting one does not
        ''' affect the other.
        ''' </summary>
        Dim ChartActive As Boolean
    End Structure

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
    ''' Holds twelve Boolean flags plus Reminder, an Integer; all of them are False or 0 in a new
    ''' value.
    ''' </summary>
    Friend Structure NewReminders
        Dim SaveFiles As Boolean
        Dim ReviewSummary As Boolean
        Dim PrintNoSeams As Boolean
        Dim ReviewGuideSheet As Boolean
        Dim AddNotes As Boolean
        Dim PrintMarks As Boolean
        Dim CheckUpdate As Boolean
        Dim PrintPDF As Boolean
        Dim SetFitDefaults As Boolean
        Dim SetDesignDefaults As Boolean
        Dim TakeMeas As Boolean
        Dim Reminder As Integer
        Dim BackUp As Boolean
    End Structure

    ''' <summary>
    ''' Each of the ten numbered slots combines a Double (MeasN) with two strings (MeasTextN and
    ''' DMeasTextN), and they are tied together only by sharing the number N.
    ''' </summary>
    Friend Structure NewOptionalChart
        ''' <summary>
        ''' The length fields declared as Integer hold whole numbers only, unlike the Double fields
        ''' next to them, so a value such as 12.5 cannot be stored here unchanged.
        ''' </summary>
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

    ''' <summary>
    ''' Settings come in groups named by a two-letter prefix. Ten prefixes have Style, Width and
    ''' Color, while NE, DH and SY have only Width and Color. Every Color field starts as
    ''' Color.Empty until it is assigned.
    ''' </summary>
    Friend Structure NewCameoObjectSettings
        Dim CEStyle As Integer
        Dim CEWidth As Integer
        Dim CEColor As System.Drawing.Color
        Dim SEStyle As Integer
        Dim SEWidth As Integer
        Dim SEColor As System.Drawing.Color
        Dim COStyle As Integer
        Dim COWidth As Integer
        Dim COColor As System.Drawing.Color
        Dim IEStyle As Integer
        Dim IEWidth As Integer
        Dim IEColor As System.Drawing.Color
        Dim GEStyle As Integer
        Dim GEWidth As Integer
        Dim GEColor As System.Drawing.Color
        Dim GRStyle As Integer
        Dim GRWidth As Integer
        Dim GRColor As System.Drawing.Color
        Dim STStyle As Integer
        Dim STWidth As Integer
        Dim STColor As System.Drawing.Color
        Dim PLStyle As Integer
        Dim PLWidth As Integer
        Dim PLColor As System.Drawing.Color
        Dim DEWidth As Integer
        Dim DEStyle As Integer
        Dim DEColor As System.Drawing.Color
        Dim FEWidth As Integer
        Dim FEStyle As Integer
        Dim FEColor As System.Drawing.Color
        Dim NEWidth As Integer
        Dim NEColor As System.Drawing.Color
        Dim DHWidth As Integer
        Dim DHColor As System.Drawing.Color
        Dim SYWidth As Integer
        Dim SYColor As System.Drawing.Color
    End Structure

    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    Friend Structure NewPrintSettings
        Dim PrintScale As Integer
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        ''' <summary>
        ''' This flag and PrintMarks in NewReminders are separate fields on different module
        ''' variables; setting one does not change the other.
        ''' </summary>
        Dim PrintMarks As Boolean
    End Structure

    Friend Structure NewShowSetting
        Dim ShowView As Integer
        Dim ShowBodyType As Integer
        Dim ShowSeason As String
        Dim ShowGarmentType As String
        Dim ShowAllCharts As Boolean
        Dim ShowAllStyles As Boolean
        Dim ShowAllFiles As Boolean
        Dim ShowTagsDone As Boolean
        Dim ShowNoTagsDone As Boolean
        Dim StylesExpand As Boolean
        Dim ShowStylesFlag As Integer
        ''' <summary>
        ''' Unlike the text dates elsewhere, these are Date values. Both start at Date.MinValue, so
        ''' an unset range has ShowFrom equal to ShowTo.
        ''' </summary>
        Dim ShowTo As Date
        Dim ShowFrom As Date
    End Structure

    Friend Structure NewTextSetting
        Dim TextHeight As Double
        Dim TextAngle As Double
        Dim FontName As String
        Dim TextColor As System.Drawing.Color
        Dim DimTextHeight As Double
        Dim PrintText As Boolean
        Dim Justify As Short
    End Structure

    Friend Structure NewInstalledModules
        ''' <summary>
        ''' One Boolean per name, all False in a new value until they are set.
        ''' </summary>
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim VELROVEX As Boolean
        Dim CYVERA As Boolean
        Dim VELSANIA As Boolean
        Dim BLB As Boolean
        Dim FENTEVEX As Boolean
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

    Friend Structure NewObjectSetting
        Dim Layer As Integer
        Dim Color As System.Drawing.Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure

    ''' <summary>
    ''' Shares Layer, Color, Style, Width and Type with NewObjectSetting and adds Kind. The two are
    ''' distinct types, so a value of one cannot be assigned directly to a variable of the other.
    ''' </summary>
    Friend Structure NewSelectionFilter
        Dim Kind As Integer
        Dim Layer As Integer
        Dim Color As System.Drawing.Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure

    Friend Structure NewLayout                   'Holds information about pattern layouts to be created'
        Dim StyleNum As String            'Style number of layout
        Dim LayoutName As String          'Name of layout
        Dim MaterialCode As String        'Material Code for layout
        Dim Length As Double                 'Layout length
        Dim Width As Double                  'Layout width
        Dim Group As String               'Letter designating group
        Dim TopSelvage As Double            'Distance to indent from top of material
        Dim BottomSelvage As Double         'Distance to indent from bottom of material
        ''' <summary>
        ''' A Boolean holds only two states, which matches the two spread types in the note; which
        ''' value stands for which type is not fixed by this structure.
        ''' </summary>
        Dim SpreadType As Boolean       'Types of Spread (Face to Face or Face to Back)
        Dim StripePlaid As String
        Dim DateSaved As String
    End Structure

End Module
