' Declares the record types that hold the program's settings, layout, style, pattern, material,
' printing and body-measurement data, and one module-level instance of every structure except
' Point2d, plus several fixed-size global arrays. A Module's members are shared, so each of these
' fields exists exactly once for the whole process and can be reached by its bare name from any
' code in the assembly. The structures are value types. Assigning one of these globals to a local
' or passing it ByVal makes a copy whose scalar fields change independently, while its array
' fields still refer to the same arrays. There are no methods here, and every field starts at its
' type's default value until other code assigns it.
Imports DevExpress.Utils.MVVM
Imports CADEngineCameo.NET

Module modStructures
    ''' <summary>
    ''' Every member is a Boolean, so a new instance has all flags False. All is an ordinary field,
    ''' and setting it does not change the other flags.
    ''' </summary>
    Friend Structure NewLearning
        Dim All As Boolean
        Dim PDS As Boolean
        Dim MTF As Boolean
        Dim GRD As Boolean
        Dim LYT As Boolean
        Dim MRK As Boolean
        Dim LFL As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim Specs As Boolean
        Dim Libraries As Boolean
        Dim Projects As Boolean
        Dim Printing As Boolean
    End Structure

    ''' <summary>
    ''' Same shape as NewLearning, but Meas and Print replace Projects and Printing and the fields
    ''' are ordered differently. Because the two are separate types, values must be copied field by
    ''' field between them.
    ''' </summary>
    Friend Structure NewContents
        Dim All As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim PDS As Boolean
        Dim GRD As Boolean
        Dim MTF As Boolean
        Dim LYT As Boolean
        Dim MRK As Boolean
        Dim LFL As Boolean
        Dim Libraries As Boolean
        Dim Specs As Boolean
        Dim Meas As Boolean
        Dim Print As Boolean
    End Structure

    ''' <summary>
    ''' Repeats NewContents' fields and adds Projects. It is still a distinct type, so a NewContents
    ''' value cannot be assigned to it directly.
    ''' </summary>
    Friend Structure NewVideos
        Dim All As Boolean
        Dim SysMgr As Boolean
        Dim StyleMgr As Boolean
        Dim PDS As Boolean
        Dim GRD As Boolean
        Dim MTF As Boolean
        Dim LYT As Boolean
        Dim MRK As Boolean
        Dim LFL As Boolean
        Dim Libraries As Boolean
        Dim Specs As Boolean
        Dim Meas As Boolean
        Dim Print As Boolean
        Dim Projects As Boolean
    End Structure

    ''' <summary>
    ''' Holds one layout's record. Its array fields are Nothing until ReDim'd, and a copy of the
    ''' structure shares those arrays with the original.
    ''' </summary>
    Friend Structure NewLayout

        Dim Name As String
        Dim LayoutType As Integer
        Dim LayoutEditFlag As Boolean
        Dim LayoutActive As Boolean
        Dim BodyType As Integer

        '*** Roll Length Displayed Measurements ***'
        Dim MaxX As Double ' Layout Length for Displaying
        ''' <summary>
        ''' These roll values and the Display* fields below are separate storage. Updating one group
        ''' leaves the other unchanged, so code that needs both must write both.
        ''' </summary>
        Dim FWidth As Double
        Dim FLength As Double
        Dim TopSelvage As Double
        Dim BottomSelvage As Double

        '*** Actual Layout Measurements ***'
        Dim SpreadType As String
        Dim DisplayLength As Double
        Dim DisplayWidth As Double
        Dim DisplayTopSelvage As Double
        Dim DisplayBottomSelvage As Double

        '*** Material Information ***' 
        Dim MaterialName As String
        Dim MaterialGroup As String
        Dim StripePlaid As String
        Dim Direction As String

        '*** Pieces ***'
        Dim TotalPieceCount As Integer ' Total Piece Count from Cls_Pieces
        Dim TotalPlaced As Integer
        ''' <summary>
        ''' Integer, so an area converted into it from a Double is rounded with banker's rounding.
        ''' For example, 12.5 becomes 12 and 13.5 becomes 14.
        ''' </summary>
        Dim TotalPieceArea As Integer

        '*** Styles Placed ***'
        Dim StyleCount As Integer
        Dim StylesList() As String
        Dim ModuleList() As Integer
        Dim SizesList() As String

        '*** Layout Information ***'
        Dim DateSaved As String
        Dim LayoutSaved As Boolean
        Dim Notes As String
        Dim Efficiency As Double
        Dim Upgraded As Boolean

    End Structure
    ''' <summary>
    ''' Holds one style's record. Every String field starts as Nothing and every flag starts as
    ''' False.
    ''' </summary>
    Friend Structure NewStyle ' Cls_Style
        ' Overview Page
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
        Dim StyleActive As Boolean
        ' Grading Box
        Dim GradeMethod As Integer
        Dim CGRGradeMethod As Boolean
        Dim MGRGradeMethod As Boolean
        Dim CGRGradingDone As Boolean
        Dim MGRGradingDone As Boolean
        Dim CGRTableName As String
        Dim MGRTableName As String
        ' Layout Box
        Dim MTFDone As Boolean
        Dim LayoutSaved As Boolean
        Dim PatternSheet As Boolean
        ' Tech Pack Box
        Dim SpecSheet As Boolean
        Dim SewingSpecSheet As Boolean
        Dim CostSheet As Boolean '*** Cost Sheet Data
        Dim Schedule As Boolean
        Dim Sketch As String
        Dim TechDrawing As String
        Dim Colors As String
        Dim ColorPaletteName As String
        Dim Notes As String
        Dim Upgraded As Boolean

        ''' <summary>
        ''' YCSpreadType is an Integer, while NewLayout.SpreadType and NewMaterial.SpreadType are
        ''' Strings. Moving a value between them needs an explicit conversion.
        ''' </summary>
        Dim YCWidth As Double
        Dim YCLength As Double
        Dim YCTopSelvage As Double
        Dim YCBotSelvage As Double
        Dim YCSpreadType As Integer
    End Structure

    Friend Structure NewShowSetting
        Dim ShowMaterialType As String
        Dim ShowMaterialGroup As String
        Dim ShowView As Integer
        Dim ShowBodyType As Integer
        Dim ShowSeason As String
        Dim ShowGarmentType As String
        ''' <summary>
        ''' These are two separate flags rather than one setting, so both can be True, or both
        ''' False, at the same time.
        ''' </summary>
        Dim ShowPatternSheets As Boolean
        Dim ShowNoPatternSheets As Boolean
        Dim StylesExpand As Boolean
        ''' <summary>
        ''' Both dates default to Date.MinValue, so an unset range has ShowFrom equal to ShowTo.
        ''' </summary>
        Dim ShowTo As Date
        Dim ShowFrom As Date
    End Structure

    Friend Structure NewPattern

        Dim StyleNum As String
        ''' <summary>
        ''' NumPieces is a stored count. The per-piece arrays below are not sized by it and stay
        ''' Nothing until ReDim'd.
        ''' </summary>
        Dim NumPieces As Integer
        Dim PieceNames() As String
        Dim PieceTypes() As String
        Dim BodySide() As String
        Dim TagsDone As Integer
        Dim RulesDone As Integer
        'Number of Darts for Top BodySide
        Dim NumDarts() As Integer
        ''' <summary>
        ''' Each dart array is independent. Nothing in the structure checks their lengths against
        ''' NumPieces or against one another.
        ''' </summary>
        Dim CenterDart() As Integer
        Dim NeckDart() As Integer
        Dim ShoulderDart() As Integer
        Dim ArmscyeDart() As Integer
        Dim SideDart() As Integer
        Dim AboveWaistDart() As Integer
        Dim BelowWaistDart() As Integer


    End Structure

    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure
    Friend Structure NewStripePlaid

        Dim StripePlaidName As String
        Dim StripeRepeatWidth As Double
        Dim StripeRepeatLength As Double
        Dim StripeFWidth As Double
        Dim StripeFLength As Double
        ''' <summary>
        ''' Nothing links StripeWidth to WidthColor, StripeLength to LengthColor, or either pair to
        ''' NumVertStripes or NumHorzStripes. Code that walks these arrays must keep the indices and
        ''' counts aligned itself.
        ''' </summary>
        Dim StripeWidth() As Double
        Dim StripeLength() As Double
        Dim LengthColor() As Color
        Dim WidthColor() As Color
        Dim NumHorzStripes As Integer
        Dim NumVertStripes As Integer
    End Structure
    Friend Structure NewGlobalSetting
        Dim Program As String
        Dim ProgramTitle As String
        Dim ProgramShortName As String
        Dim FileExt As String
        Dim SkinName As String
        Dim ProgramLaunch As Boolean
        Dim LastUpdate As String
        Dim CameoModule As Integer
        Dim HelpModule As String

        Dim AdminPassword As String
        Dim AdminName As String
        Dim LicenseID As Integer
        Dim Password As String
        Dim LicensePW As String
        Dim ComputerID As Integer

        '*** User Settings
        Dim Language As String
        Dim LaunchInstance As Boolean
        Dim BodyType As Integer
        Dim PatternType As Integer

        '*** User Info
        Dim Upgraded As Boolean
        Dim Name As String
        Dim Email As String
        Dim Telephone As String
        Dim SessionCode As String


        Dim OptionalDataFlag As Boolean '*** Optional Data Flag for Spec Sheet Cost and Picture
        '*** Misc
        Dim MeasLabelDefaults As Boolean
        Dim ShowSuperTips As Boolean
        Dim TouchMode As Boolean
        Dim InterfaceStyle As Integer
        Dim HelpExpand As Boolean

        '*** Reopen PDS
        Dim OpenPDS As Boolean
        Dim OpenStyleName As String

        '*** User's Units ***'
        Dim iUnits As Integer
        Dim dUnits As Double
        Dim sUnits As String
        Dim RoundUnits As Integer
        Dim sUnitsAbr As String 'Inches Abbreviation
        Dim sYdUnits As String 'Yards Abbreviation

    End Structure
    Friend Structure NewFilePath
        ''' <summary>
        ''' Every path starts as Nothing. Calling an instance member such as Length or Trim on an
        ''' unset path throws NullReferenceException.
        ''' </summary>
        Dim ReportCurrPath As String
        Dim CurrPath As String
        Dim LastReportOpenPath As String
        Dim LastReportSavePath As String
        Dim LastCADOpenPath As String
        Dim LastCADSavePath As String
        Dim BackUpPath As String
    End Structure
    Friend Structure NewFormSettings
        Dim WindowState As Integer
        ' Main Form
        Dim formMainWidth As Integer
        Dim formMainHeight As Integer
        Dim formMainSize As Size
        Dim formMainX As Integer
        Dim formMainY As Integer
        Dim formMainPt As Point
        ' Docker Form
        Dim formDockerX As Integer
        Dim formDockerY As Integer
        Dim formDockerPt As Point
        ' Help Form
        Dim formHelpWidth As Integer
        Dim formHelpHeight As Integer
        Dim formHelpSize As Size
        Dim formHelpX As Integer
        Dim formHelpY As Integer
        Dim formHelpPt As Point
        ' Text Form
        Dim formTextX As Integer
        Dim formTextY As Integer
        Dim formTextPt As Point
        ' Tape Measure Form
        Dim formTapeMeasX As Integer
        Dim formTapeMeasY As Integer
        Dim formTapeMeasPt As Point
    End Structure
    Friend Structure NewTextSetting
        Dim TextHeight As Double
        Dim TextAngle As Double
        Dim FontName As String
        Dim Justify As Short
        Dim TextColor As Color
    End Structure
    Friend Structure NewObjectSetting
        Dim Layer As Integer
        ''' <summary>
        ''' The field is named Color and has the type Color. Outside the structure it is reached as
        ''' Obj.Color.
        ''' </summary>
        Dim Color As Color
        Dim Style As Integer
        Dim Width As Integer
        Dim Type As Integer
    End Structure
    Friend Structure NewImagePath
        ' AppData System Images Paths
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
        ' AppData CAMEO Images Paths
        Dim Styles As String
        Dim Patterns As String
    End Structure
    ' Print
    Friend Structure NewPrintSettings
        ''' <summary>
        ''' PrintScale and PrintScaleOn are separate fields, so a scale value is kept even while the
        ''' flag is False.
        ''' </summary>
        Dim PrintScale As Integer
        Dim AllToBlack As Boolean
        Dim LineWidth As Integer
        Dim PrintScaleOn As Boolean
        Dim TileSelectOn As Boolean
        Dim PieceSelectOn As Boolean
        Dim PrintMarkStyle As Short
        Dim PrintSetup As Boolean
        ''' <summary>
        ''' Independent of NewReminders.PrintMarks. Changing one does not change the other.
        ''' </summary>
        Dim PrintMarks As Boolean
    End Structure

    '*** Print Info ***

    Friend Structure NewPrintInfo
        ''' <summary>
        ''' Each Boolean switches one item on or off, and a fresh instance has every item off.
        ''' Several names match NewLayout fields but hold only flags. For example, TotalPlaced is a
        ''' Boolean here and an Integer count in NewLayout.
        ''' </summary>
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
    End Structure

    Friend Structure NewInstalledModules
        ''' <summary>
        ''' All flags start False, so a fresh instance has none of them set.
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

    Friend Structure NewConstraint
        ''' <summary>
        ''' The per-entry arrays and the scalar Allow*, scale and tilt settings are separate
        ''' storage. FlipAllowed holds Strings, while the Allow* members are Booleans.
        ''' </summary>
        Dim FlipAllowed() As String
        Dim RotateType() As Integer
        Dim Tilt() As Integer
        Dim Buffer() As Double
        Dim BodySide() As Integer
        Dim Copies() As Integer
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

    Friend Structure NewSizeRange

        ''' <summary>
        ''' BaseSizeName and iBaseSize are kept separately, and SizeCount is not derived from Sizes.
        ''' For example, ReDim Sizes(4) gives five entries (0 to 4), so SizeCount matches only if it
        ''' is set to 5.
        ''' </summary>
        Dim SizeRangeName As String
        Dim BaseSizeName As String
        Dim iBaseSize As Integer
        Dim Sizes() As String
        Dim Colors() As Color
        Dim SizeCount As Integer '*** Number of Sizes ***'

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

    Friend Structure NewReminders
        Dim PrintNoSeams As Boolean
        Dim BackUp As Boolean
        Dim PrintMarks As Boolean
        Dim CheckUpdate As Boolean
        Dim PrintPDF As Boolean
        Dim TakeMeas As Boolean
        Dim Reminder As Integer
    End Structure

    Friend Structure NewMaterial
        Dim Active As Boolean

        Dim Type As String
        Dim Code As String
        Dim Name As String
        Dim Group As String '*** Group ***'
        Dim Construction As String
        Dim Description As String
        Dim Colors As String
        Dim Fibers As String
        ''' <summary>
        ''' Width, Length and Size are independent Doubles, and nothing here converts between them.
        ''' </summary>
        Dim Width As Double '*** Fabric Width - Units
        Dim Weight As Double
        Dim TopSelvage As Double
        Dim BottomSelvage As Double
        Dim Direction As String
        Dim SpreadType As String

        Dim Length As Double '*** Length
        Dim Size As Double
        Dim ColorName As String
        Dim ShowStripePlaid As Boolean
        Dim StripePlaidName As String '*** StripePlaid
        Dim ImageName As String
        Dim VendorName As String '*** Vendor Name
        Dim Price As Double '*** Price
        Dim Quantity As Double '*** Total Quantity - Info
        Dim QuantityLeft As Double '*** Quantity Left - Info
        ''' <summary>
        ''' A String, unlike the Integer Units in Measures and the Integer iUnits in
        ''' NewGlobalSetting.
        ''' </summary>
        Dim Units As String '*** Unit: Yds; Mtrs ***'
        ''' <summary>
        ''' Defaults to Date.MinValue when no purchase date has been set.
        ''' </summary>
        Dim DatePurchased As Date '*** Date Purchased for Info

    End Structure

    Friend Structure Measures
        ''' <summary>
        ''' The only array member. The measurements themselves are single values, and ChartName
        ''' stays Nothing until ReDim'd.
        ''' </summary>
        Dim ChartName() As String
        Dim ChestCir As Double
        Dim Cb As Double
        Dim BWidth As Double 'Back Width
        Dim NeckCir As Double
        Dim WaistCir As Double
        Dim HipCir As Double
        Dim CrotchLength As Double
        Dim Height As Double
        Dim BraCupSize As String 'Bra Cup Size from master measurement
        Dim Bicep As Double 'Right Bicep Circumference
        Dim ShWrist As Double '*** Short Sleeve Wrist Size
        Dim Age As String
        Dim UnderBust As Double '*** Under Bust 1" above Breasts
        Dim BustRadius As Double '*** Large Radius over Bustpoint
        Dim BustDepth As Double '*** Front Body Depth
        Dim BustPoint As Double '*** Bust Point Length
        Dim BraBustPt As Double
        Dim BraBustCir As Double
        Dim BustCurve As Double '*** Bust Curve Length/Front Waist
        Dim BustMound As Double
        Dim Cf As Double '*** Center Front Length
        Dim FWidth As Double '*** Front Width
        Dim ShLth As Double '*** Shoulder Length
        Dim FSlope As Double 'Front Shoulder Slope
        Dim BSlope As Double 'Back Shoulder Slope
        Dim SeatedFigure As Boolean
        Dim DateEntered As String
        Dim Notes As String
        Dim ChartActive As Boolean
        Dim Units As Integer
        Dim ChartType As Integer
        Dim BodySide As Integer
        Dim Photo1 As String
        Dim Photo2 As String
        Dim Photo3 As String
    End Structure
    ''' <summary>
    ''' A member assignment such as udtLayout.Name = x writes straight into this module field.
    ''' Assigning udtLayout to another variable copies the whole structure instead.
    ''' </summary>
    Friend udtLayout As NewLayout '*** Layout Type: Pattern; Production
    Friend udtMaterial As NewMaterial
    Friend udtShow As NewShowSetting
    Friend udtStyle As NewStyle
    Friend udtPatterns As NewPattern
    Friend udtDisplay As NewDisplayRes

    Friend udtStripe As NewStripePlaid
    ' Upgraded
    Friend udtGlobal As NewGlobalSetting
    Friend udtFilePaths As NewFilePath
    Friend udtFormSettings As NewFormSettings
    Friend udtText As NewTextSetting
    ''' <summary>
    ''' Named Obj rather than with the udt prefix, but it is still a single module-wide
    ''' NewObjectSetting value.
    ''' </summary>
    Friend Obj As NewObjectSetting
    Friend udtPrint As NewPrintSettings
    Friend udtPrintInfo As NewPrintInfo
    Friend udtModules As NewInstalledModules

    Friend udtConstraint As NewConstraint
    Friend udtSizeRange As NewSizeRange

    Friend udtCompany As NewCompanyInfo
    Friend udtImagePath As NewImagePath
    Friend udtReminders As NewReminders
    Friend udtLearning As NewLearning

    Friend udtContents As NewContents
    Friend udtVideos As NewVideos

    ''' <summary>
    ''' VB array bounds are upper indices, so (100, 100) gives 101 by 101 = 10,201 elements, indexed
    ''' 0 to 100 in each dimension, and all start as Nothing.
    ''' </summary>
    Friend gsClientList(100, 100) As String '*** Array for Client Dropdown List
    ''' <summary>
    ''' Also 101 by 101. Every count starts at 0.
    ''' </summary>
    Friend giClientCount(100, 100) As Integer '*** Number of clients in list
    ''' <summary>
    ''' (20, 20) gives 21 by 21 = 441 names, each Nothing until assigned.
    ''' </summary>
    Friend gsPieceArray(20, 20) As String '*** Name of Piece at x,y ***'
    Friend gbPatternList(100, 100) As Boolean
    ''' <summary>
    ''' 101 entries, so index 100 is valid and index 101 throws IndexOutOfRangeException.
    ''' </summary>
    Friend giPatternCount(100) As Integer '*** Number of Patterns in List
    Friend gsAllPatternList(100) As String '*** Layout All Pattern List
    Friend giSizesCount(100) As Integer ' Size count for model
    ''' <summary>
    ''' 101 by 101 quantities, all starting at 0.
    ''' </summary>
    Friend giSizesQty(100, 100) As Integer 'Size Qty Array for models

    ''' <summary>
    ''' Declaring the array creates no controls. Each of the 11 slots (0 to 10) is Nothing until a
    ''' control is stored in it.
    ''' </summary>
    Friend txtStripeLength(10) As FocusedTextBox.FocusedTextBox
    Friend txtStripeWidth(10) As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Like the text box arrays, these 11 slots hold Nothing until ColorEdit instances are
    ''' assigned.
    ''' </summary>
    Friend cboLengthColor(10) As DevExpress.XtraEditors.ColorEdit
    Friend cboWidthColor(10) As DevExpress.XtraEditors.ColorEdit

    Friend udtMeas As Measures


    ''' <summary>
    ''' Uses Doubles, unlike System.Drawing.Point's Integers, so a fractional coordinate such as 2.5
    ''' is kept as 2.5. No module-level instance is declared.
    ''' </summary>
    Friend Structure Point2d
        Dim X As Double
        Dim Y As Double
    End Structure ' Point2d
End Module
