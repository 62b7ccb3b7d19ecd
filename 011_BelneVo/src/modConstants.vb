''' <summary>
''' Holds the numeric codes and HTML strings that the rest of the program compares against or uses
''' as array subscripts: message box button sets and answers, feature ids, form, style, figure,
''' garment, table and measurement indexes, line styles, layer ids, extended-data groups, object
''' kinds and frame kinds. Nothing here runs; the module only supplies values. Numbers recur across
''' groups (47 is both lyRules and XDataRuleText, 2 is both MsgBoxYesNo and MsgYes), so a value
''' means nothing without knowing which group it came from. The divider strings and LineStyleArray
''' are Friend fields rather than constants, so any code can change them for the whole program.
''' </summary>
Friend Module modConstants
    Friend Const PI As Double = 3.14159265358979
    Friend Const Epsilon As Double = 0.005

    ''' <summary>
    ''' The first three values choose a set of buttons and MsgYes/MsgNo are answers, but the numbers
    ''' overlap (MsgYes equals MsgBoxYesNo, MsgNo equals MsgBoxOk), so an answer compared against a
    ''' button-set code would still match numerically.
    ''' </summary>
    Friend Const MsgBoxOk = 1
    Friend Const MsgBoxYesNo = 2
    Friend Const MsgBoxYesNoCancel = 3
    Friend Const MsgYes = 2
    Friend Const MsgNo = 1

    'REMARKETING CONSTANTS
    Friend Const remCheckUpdates = 1 'Marketing Core Service
    Friend Const remBackUp = 2
    Friend Const remTakeMeas = 3
    Friend Const remSeams = 4
    Friend Const remPrintMarks = 5
    Friend Const remPrintPDF = 6

    ''' <summary>
    ''' Each divider is a div whose CSS class sets its colour around a run of equals signs; the gold
    ''' dividers use the orange class.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"

    ''' <summary>
    ''' The SM dividers reuse the same classes with a shorter run of equals signs, and the Meas
    ''' divider below is shorter still.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"

    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>"

	''' <summary>
	''' TagsSetup is fixed at 1 and the rest count up from it, so Learning = 2, Charts = 3,
	''' AlterSetup = 4 and EditSetup = 5; inserting a member in the middle renumbers every member
	''' after it.
	''' </summary>
	Public Enum CurrForm
		TagsSetup = 1
		Learning
		Charts
		AlterSetup
		EditSetup
	End Enum
	'Form visibility indexes
	Friend Const formWMeasure As Integer = 2
	Friend Const formMMeasure As Integer = 3
	Friend Const formCMeasure As Integer = 4
	Friend Const formAttachTags As Integer = 5
	Friend Const formChangeTags As Integer = 6
	Friend Const formAlterStyle As Integer = 7
	Friend Const formTagsSetUp As Integer = 8
	Friend Const formSelectStyle As Integer = 9

	'Style type indexes
	Friend Const styCustom As Integer = 0
	Friend Const styMTF As Integer = 1
	Friend Const styGraded As Integer = 2

	'Figure type indexes
	Friend Const figWomen As Integer = 0
	Friend Const figMen As Integer = 1
	Friend Const figChildren As Integer = 2

	Friend Const mtfClients As Integer = 1
	Friend Const mtfBase As Integer = 2

	'Garment Type indexes
	Friend Const gtBlouse As Integer = 1
	Friend Const gtShirt As Integer = 2
	Friend Const gtDress As Integer = 3
	Friend Const gtSheath As Integer = 4
	Friend Const gtJacket As Integer = 5
	Friend Const gtJumpsuit As Integer = 6
	Friend Const gtCoverall As Integer = 7
	Friend Const gtSkirt As Integer = 8
	Friend Const gtPants As Integer = 9
	Friend Const gtBodysuit As Integer = 10
	Friend Const gtLeotard As Integer = 11
	Friend Const gtBra As Integer = 12


	' Database table indexes
	Friend Const modBasePatterns As Integer = 1
	Friend Const modTags As Integer = 2
	Friend Const modRules As Integer = 3
	Friend Const modNested As Integer = 4 'parent
	Friend Const modClients As Integer = 5
	Friend Const modLayouts As Integer = 7
	Friend Const modTechDrawing As Integer = 8

	' ========================MEASUREMENT TYPE INDEXES ================================
	Friend Const mChest As Integer = 1
	Friend Const mCb As Integer = 2
	Friend Const mBWidth As Integer = 3
	Friend Const mBSlope As Integer = 4
	Friend Const mNeck As Integer = 5
	Friend Const mWaist As Integer = 6
	Friend Const mHip As Integer = 7
	Friend Const mCrotchLength As Integer = 8
	Friend Const mShWrist As Integer = 9
	Friend Const mBicep As Integer = 10
	Friend Const mHeight As Integer = 11
	Friend Const mBustDepth As Integer = 12
	Friend Const mBustPt As Integer = 13
	Friend Const mBraBust As Integer = 14
	Friend Const mBraBustPt As Integer = 15
	Friend Const mBustMound As Integer = 16
	Friend Const mBustCurve As Integer = 17
	Friend Const mBustRadius As Integer = 18

	''' <summary>
	''' Indexes 19 to 25 continue the same numbering but are not bound to measurement text boxes by
	''' the loaders in modControlArrays.
	''' </summary>
	Friend Const mBraSize As Integer = 19
	Friend Const mCf As Integer = 20
	Friend Const mFWidth As Integer = 21
	Friend Const mFSlope As Integer = 22

	Friend Const mWeight As Integer = 23
	Friend Const mSeated As Integer = 24
	Friend Const mAge As Integer = 25

	' =========================LAYER CONSTANTS =========================

	' Layer Group Constants
	Friend Const LineStyle0 As Integer = 0 'Continuous - no dashes
	Friend Const LineStyle1 As Integer = 18 'Dashed - LayerWizard
	Friend Const LineStyle2 As Integer = 38 'Round Dots
	Friend Const LineStyle3 As Integer = 41 'Symbol - Human, Left verion, can use MirrorLine
	Friend Const LineStyle4 As Integer = 44 'Symbol - Human, Back verion, can use MirrorLine
	Friend Const LineStyle5 As Integer = 47 'One single dash, two short dashes
	Friend Const LineStyle6 As Integer = 37 'Round dot, long dash
	Friend Const LineStyle7 As Integer = 26 'Scribbly zig zag line

	''' <summary>
	''' Upper bound 8 gives nine elements, 0 to 8.
	''' </summary>
	Friend LineStyleArray(8) As Integer

	''' <summary>
	''' Layer ids run 1 to 21 with 12 unused; further ids use 40 to 49, 80 to 88 and 100.
	''' </summary>
	Friend Const lyBoundary As Integer = 1
	Friend Const lyTurnPoints As Integer = 2
	Friend Const lyCurvePoints As Integer = 3
	Friend Const lyNotches As Integer = 4
	Friend Const lyGradeRefLine As Integer = 5
	Friend Const lyMirrorLine As Integer = 6
	Friend Const lyGrainline As Integer = 7
	Friend Const lyInternalLine As Integer = 8
	Friend Const lyStripeLine As Integer = 9
	Friend Const lyPlaidLine As Integer = 10
	Friend Const lyInternalCutOut As Integer = 11
	Friend Const lyDrillHole As Integer = 13
	Friend Const lySewLine As Integer = 14
	Friend Const lyText As Integer = 15
	Friend Const lySymbols As Integer = 16
	Friend Const lyBiasGrainline As Integer = 17
	Friend Const lyGrid As Integer = 18
	Friend Const lyLayoutText As Integer = 19
	Friend Const lyLayoutFoldline As Integer = 20
	Friend Const lyStyleText As Integer = 21

	' From PatternMaker
	Friend Const lyDartLeg As Integer = 40
	Friend Const lyStripes As Integer = 41
	Friend Const lyAlter As Integer = 42
	Friend Const lyClient As Integer = 43
	Friend Const lyPoint As Integer = 44
	Friend Const lyCircle As Integer = 45
	Friend Const lyLayouts As Integer = 46
	Friend Const lyRules As Integer = 47
	Friend Const lySpecs As Integer = 48
	Friend Const lyFoldline As Integer = 49

    ' When adding new constants make sure that you do not confict with
    ' the Plus graphic components 

	Friend Const lyTemp As Integer = 100 '#include temp layers in Cameo
	''' <summary>
	''' These layer ids are declared Long while the ones above are Integer, so expressions mixing
	''' them widen to Long.
	''' </summary>
	Friend Const lyTNotch As Long = 80
	Friend Const lyCastleNotch As Long = 81
	Friend Const lyCheckNotch As Long = 82
	Friend Const lyUNotch As Long = 83
	Friend Const lyValidBoundary As Long = 84
	Friend Const lyValidInternalLine As Long = 85
	Friend Const lyValidInternalCutOut As Long = 86
	Friend Const lyValidSewline As Long = 87
	Friend Const lySymLayer As Long = 88

    'X_Data groupings for spec marks (Rule Text is XDataRuleText)
    Friend Const XDataNotch As Integer = 1
	Friend Const XDataGradeRefLine As Integer = 2
	Friend Const XDataGrainline As Integer = 3
	Friend Const XDataStripeRefLine As Integer = 4
	Friend Const XDataPlaidRefLine As Integer = 5
	Friend Const XDataDartLeg As Integer = 6
	Friend Const XDataMirrorLine As Integer = 7
	Friend Const XDataFoldLine As Integer = 8
	Friend Const XDataCircles As Integer = 9
	Friend Const XDataDrillHoles As Integer = 10
	Friend Const XDataButtonHoles As Integer = 11
	Friend Const XDataPlaceOnFold As Integer = 12
    Friend Const XDataUserSymbol As Integer = 13
    Friend Const XDataRuleText As Integer = 47

    'GetIntersection Constants - Should be Objects but are in ObjectsEx
    'Differently numbered from PM !!
    Friend Const objArcs As Integer = 8
	Friend Const objCircles As Integer = 3
    Friend Const objCurve As Integer = 102
    Friend Const objLines As Integer = 1
    Friend Const objPoints As Integer = 2
    Friend Const objRectangles As Integer = 4
    Friend Const objText As Integer = 7
    Friend Const objSymbols As Integer = 14
	Friend Const objSpecs As Integer = 103
	Friend Const objKnit As Integer = 126

	''' <summary>
	''' Each XIndex constant equals its own suffix, 0 to 5.
	''' </summary>
	Friend Const XIndex0 As Integer = 0
	Friend Const XIndex1 As Integer = 1
	Friend Const XIndex2 As Integer = 2
	Friend Const XIndex3 As Integer = 3
	Friend Const XIndex4 As Integer = 4
	Friend Const XIndex5 As Integer = 5

	''' <summary>
	''' Frame kinds run from 0 (collar) to 13 (hood) without gaps.
	''' </summary>
	Friend Const frameCollar = 0
	Friend Const frameKimono = 1
	Friend Const frameLeotard = 2
	Friend Const framePants = 3
	Friend Const frameRaglan = 4
	Friend Const frameRaglanSleeve = 5
	Friend Const frameSkirt = 6
	Friend Const frameSleeve = 7
	Friend Const frameTops = 8
	Friend Const frameTwoPcSleeve = 9
	Friend Const frameWaistband = 10
	Friend Const frameAppliedPocket = 11
	Friend Const frameJumpsuit = 12
	Friend Const frameHood = 13
End Module
