''' <summary>
''' Shared integer codes for style choices, indexes and report markup. Module members are implicitly
''' Shared and reachable by simple name throughout BribeDor, so a local or class member with the
''' same name hides the one here. Each block is its own numbering scale, and equal numbers in
''' different blocks (gtTop and formShirts are both 2) carry no relation.
''' </summary>
Module modConstants

    ''' <summary>
    ''' iSummary, iDefaults and iDimensions run 1 to 3 with no gap, so a loop For i = iSummary To
    ''' iDimensions visits each group once, and a group inserted between them shifts the numbers of
    ''' the ones after it.
    ''' </summary>
    Friend Const iSummary As Integer = 1                                            'Begin Utility
    Friend Const iDefaults As Integer = 2                                           'Group Indexes
    Friend Const iDimensions As Integer = 3                                         'End Utility
    ''' <summary>
    ''' gtSloper through gtCollections are contiguous from 1 to 16, so they can serve directly as
    ''' one-based positions in a list of sixteen entries; the gtPMB05 to gtPMB10 fields in
    ''' modConstantsPMB start at 100, outside this range.
    ''' </summary>
    Friend Const gtSloper As Integer = 1                                            'Begin Sew+ Patterns
    Friend Const gtTop As Integer = 2
    Friend Const gtDress As Integer = 3
    Friend Const gtJacket As Integer = 4
    Friend Const gtJumpsuit As Integer = 5
    Friend Const gtPants As Integer = 6
    Friend Const gtSheath As Integer = 7
    Friend Const gtSkirt As Integer = 8
    Friend Const gtAccessories As Integer = 9
    Friend Const gtFoundation As Integer = 10
    Friend Const gtActivewear As Integer = 11
    Friend Const gtSwimwear As Integer = 12
    Friend Const gtInfants As Integer = 13
    Friend Const gtToddlers As Integer = 14
    Friend Const gtHistoric As Integer = 15
    Friend Const gtCollections As Integer = 16                                      'End Sew+
    ''' <summary>
    ''' The five edition codes run 1 to 5 without gaps, so a value outside that range, such as 0 or
    ''' 6, matches none of these names.
    ''' </summary>
    Friend Const VELROVEX8 As Integer = 1                                                'Begin Editions
    Friend Const VELSANIA8 As Integer = 2
    Friend Const CYVERA8 As Integer = 3
    Friend Const BLB8 As Integer = 4
    Friend Const FENTEVEX8 As Integer = 5                                                'End Editions
    ''' <summary>
    ''' Reminder codes 1 to 7 are contiguous and one-based, so an array declared with upper bound
    ''' remSetFitDefaults (7) has eight slots, and slot 0 goes unused when it is indexed by these
    ''' codes.
    ''' </summary>
    Friend Const remCheckUpdates As Integer = 1                                     'Begin Reminder Index
    Friend Const remBackUp As Integer = 2
    Friend Const remTakeMeas As Integer = 3
    Friend Const remSeams As Integer = 4
    Friend Const remPrintMarks As Integer = 5
    Friend Const remPrintPDF As Integer = 6
    Friend Const remSetFitDefaults As Integer = 7                                   'End Reminder Index
    ''' <summary>
    ''' The four message codes and the five sub-menu codes below both start at 1, so msgFullScreen
    ''' equals smWelcome; the block a value came from, not the number, decides its meaning.
    ''' </summary>
    Friend Const msgFullScreen As Integer = 1                                       'Begin Messages Index
    Friend Const msgTouchMode As Integer = 2
    Friend Const msgSketches As Integer = 3
    Friend Const msgShowMe As Integer = 4                                           'End Messages Index
    Friend Const smWelcome As Integer = 1                                           'Begin Sub Menu Index
    Friend Const smTechSupport As Integer = 2
    Friend Const smMeasure As Integer = 3
    Friend Const smMeasSupport As Integer = 4
    Friend Const smTroubleshooting As Integer = 5                                   'End Sub Menu Index
    ''' <summary>
    ''' Front is 1 and back 2 here, whereas BodySideLeft and BodySideRight below start at 0, so a
    ''' view code used as a zero-based array index lands one slot too high.
    ''' </summary>
    Friend Const giFront As Integer = 1                                             'Begin Body View Index
    Friend Const giBack As Integer = 2                                              'End Body View Index
    ''' <summary>
    ''' welMeasure (1) through welYC (6) form an unbroken one-based run of six.
    ''' </summary>
    Friend Const welMeasure As Integer = 1                                          'Begin Welcome Index
    Friend Const welSE As Integer = 2
    Friend Const welOpenEdit As Integer = 3
    Friend Const welWildStyles As Integer = 4
    Friend Const welPE As Integer = 5
    Friend Const welYC As Integer = 6                                               'End Welcome Index
    ''' <summary>
    ''' The two side codes are 0 and 1, so the opposite of a side s is 1 - s (1 - 0 = 1, 1 - 1 = 0),
    ''' and they index a two-element array declared with upper bound 1.
    ''' </summary>
    Friend Const BodySideLeft As Integer = 0                                        'Body Sides
    Friend Const BodySideRight As Integer = 1
    ''' <summary>
    ''' conPrintPatterns through conPrintSummary are contiguous from 1 to 4.
    ''' </summary>
    Friend Const conPrintPatterns As Integer = 1                                    'Begin Confirmations
    Friend Const conSavePatterns As Integer = 2
    Friend Const conSaveSummary As Integer = 3
    Friend Const conPrintSummary As Integer = 4                                     'End Confirmations
    ''' <summary>
    ''' The line-style numbers 9, 18, 41, 26 and 13 form no sequence and are not declared in
    ''' ascending order, so no style can be reached from another by arithmetic; LineDashed (18) and
    ''' LineDashed3 (26) are distinct codes even though both comments say dashed.
    ''' </summary>
    Friend Const LineDotted As Integer = 9                                          'Dotted line style.
    Friend Const LineDashed As Integer = 18                                         'Dashed line style.
    Friend Const LineDotDash As Integer = 41                                        'Dot - dash style.
    Friend Const LineDashed3 As Integer = 26                                        'Dashed line style.
    Friend Const LineSolidDashed As Integer = 13                                    'Line style with a dash, space, dash, space, three dash, space pattern.
    ''' <summary>
    ''' stNoStretch (0) and stWoven (1) both describe no stretch in their comments yet are distinct
    ''' codes, so a test against stNoStretch alone does not match stWoven.
    ''' </summary>
    Friend Const stNoStretch As Integer = 0                                         'Begin Stretch Index - No stretch is used.
    Friend Const stWoven As Integer = 1                                             'Woven fabrics have no-stretch.
    ''' <summary>
    ''' The percentage in each comment is not the code: stStable is 2 for 10%, stModerate 3 for 15%,
    ''' and stRib 8 for 45%, so a stretch fraction has to come from a lookup by code rather than
    ''' from the code itself; stTwoWay and stFourWay carry no percentage.
    ''' </summary>
    Friend Const stStable As Integer = 2                                            'Stable knits have 10% stretch.
    Friend Const stModerate As Integer = 3                                          'Moderately stretchy knits have 15% stretch.
    Friend Const stStretchy As Integer = 4                                          'Stretchy knits have 20% stretch.
    Friend Const stSuper As Integer = 5                                             'Super stretchy knits have 25% stretch.
    Friend Const stTwoWay As Integer = 6                                            'Two-way stretch fabrics are used.
    Friend Const stFourWay As Integer = 7                                           'Four-way stretch fabrics are used.
    Friend Const stRib As Integer = 8                                               'Rib knits have 45% stretch. End Stretch Index
    ''' <summary>
    ''' sw_Normal 0, sw_Minimized 1 and sw_Maximized 2 match the numeric values of
    ''' System.Windows.Forms.FormWindowState, while SW_SHOWDEFAULT's 10 matches the Win32 ShowWindow
    ''' command of that name, so this block mixes two numbering schemes.
    ''' </summary>
    Friend Const sw_Minimized As Integer = 1                                        'Begin Window Style - minimized state
    Friend Const sw_Normal As Integer = 0                                           'Window Style - normal state
    Friend Const sw_Maximized As Integer = 2                                        'Window Style - maximized state
    Friend Const SW_SHOWDEFAULT As Integer = 10                                     'Window Style - default state
    ''' <summary>
    ''' PI agrees with System.Math.PI to 14 decimal places and differs after that, so a result
    ''' computed with one can differ in its last digits from the same result computed with the
    ''' other.
    ''' </summary>
    Friend Const PI As Double = 3.14159265358979                                    'Pi.
    ''' <summary>
    ''' As a tolerance, 0.005 separates near values from distinct ones: 1.002 against 1.000 differs
    ''' by less than it, 1.008 against 1.000 does not. Its unit is whatever unit the compared values
    ''' carry.
    ''' </summary>
    Friend Const Epsilon As Double = 0.005                                          'Epsilon is used for curve and cutline evaluations.
    ''' <summary>
    ''' These three style codes and the three return codes below use this program's own numbering,
    ''' not the Microsoft.VisualBasic MsgBoxStyle and MsgBoxResult values (MsgBoxStyle.YesNo is 4,
    ''' MsgBoxResult.Yes is 6), so they only match values produced in this scheme.
    ''' </summary>
    Friend Const MsgBoxOk As Integer = 1                                            'Begin MsgBox Style - Display OK button only.
    Friend Const MsgBoxYesNo As Integer = 2                                         'Display Yes and No buttons.
    Friend Const MsgBoxYesNoCancel As Integer = 3                                   'End MsgBox Style - Display Yes, No, and Cancel buttons.
    ''' <summary>
    ''' The return codes are not in button order: MsgNo is 1 and MsgYes 2, so a test such as result
    ''' &gt; MsgNo is true for both Yes and Cancel. MsgYes also equals MsgBoxYesNo (2), although the
    ''' two belong to different lists.
    ''' </summary>
    Friend Const MsgYes As Integer = 2                                              'Begin MsgBox Returns - Yes button clicked
    Friend Const MsgNo As Integer = 1                                               'No button clicked
    Friend Const MsgCancel As Integer = 3                                           'Cancel button clicked
    ''' <summary>
    ''' Object-type codes are scattered (1, 2, 3, 4, 7, 8, 14, 102, 103) and declared out of numeric
    ''' order, so they work as labels to compare against rather than as a contiguous index, and the
    ''' two codes above 100 stand apart from the small ones.
    ''' </summary>
    Friend Const objArcs As Integer = 8                                             'Begin Object Type - arcs.
    Friend Const objCircles As Integer = 3                                          'Object Type - circles.
    Friend Const objCurve As Integer = 102                                          'Object Type - curve.
    Friend Const objLines As Integer = 1                                            'Object Type - lines.
    Friend Const objPoints As Integer = 2                                           'Object Type - points.
    Friend Const objRectangles As Integer = 4                                       'Object Type - rectangles.
    Friend Const objText As Integer = 7                                             'Object Type - text.
    Friend Const objSymbols As Integer = 14                                         'Object Type - symbol.
    Friend Const objSpecs As Integer = 103                                          'End Object Type - spec.
    ''' <summary>
    ''' XIndex0 to XIndex5 are the zero-based slots 0 to 5, which exactly fill an array declared
    ''' with upper bound 5 (six elements).
    ''' </summary>
    Friend Const XIndex0 As Integer = 0                                             'Begin Stitching CutLine Index
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5                                             'End Stitching CutLine Index
    ''' <summary>
    ''' Figure codes start at 0, so figWomen is also the value an Integer holds before any
    ''' assignment, and a figure variable that was never set reads as figWomen.
    ''' </summary>
    Friend Const figWomen As Integer = 0                                            'Begin Figures
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2                                         'End Figures
    ''' <summary>
    ''' mChest through mSeated are contiguous from 1 to 20, so a loop For i = mChest To mSeated
    ''' covers exactly those twenty.
    ''' </summary>
    Friend Const mChest As Integer = 1                                              'Begin Body Measurements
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
    Friend Const mBraSize As Integer = 19
    Friend Const mSeated As Integer = 20
    ''' <summary>
    ''' mCf, mFWidth, mFSlope, mWeight and mAge all equal 100, outside the 1 to 20 run, so the loop
    ''' above skips them and they compare equal to one another; a Select Case on a measurement index
    ''' takes the first arm that lists any of them.
    ''' </summary>
    Friend Const mCf As Integer = 100
    Friend Const mFWidth As Integer = 100
    Friend Const mFSlope As Integer = 100
    Friend Const mWeight As Integer = 100
    Friend Const mAge As Integer = 100                                              'End Body Measurements
    ''' <summary>
    ''' Module codes 1 to 7 are contiguous; modBasePatterns (1) shares its value with gtSloper and
    ''' formSlopers but belongs to a separate scale.
    ''' </summary>
    Friend Const modBasePatterns As Integer = 1                                     'Begin Module Index
    Friend Const modTags As Integer = 2
    Friend Const modRules As Integer = 3
    Friend Const modNested As Integer = 4
    Friend Const modClients As Integer = 5
    Friend Const modLayouts As Integer = 6
    Friend Const modTechDrawing As Integer = 7                                      'End Module Index
    ''' <summary>
    ''' The form block holds two ranges that do not overlap: the first nine names at 10 to 18 and
    ''' the last five at 1 to 5. A value below 10 therefore selects one of the later names (5 is
    ''' formPants), 10 or more selects one of the earlier ones, and 6 to 9 have no name.
    ''' </summary>
    Friend Const formMeasure As Integer = 10                                        'Begin Form Index
    Friend Const formAll As Integer = 11
    Friend Const formImport As Integer = 12
    Friend Const formClient As Integer = 13
    Friend Const formSaveStyle As Integer = 14
    Friend Const formOpenStyle As Integer = 15
    Friend Const formDefaults As Integer = 16
    Friend Const formCatalog As Integer = 17
    Friend Const formYardage As Integer = 18
    ''' <summary>
    ''' These form codes do not line up with the garment-type codes: gtPants is 6 while formPants is
    ''' 5, and formShirts shares 2 with gtTop, so one code cannot stand in for the other.
    ''' </summary>
    Friend Const formSlopers As Integer = 1
    Friend Const formShirts As Integer = 2
    Friend Const formJackets As Integer = 3
    Friend Const formJumpsuits As Integer = 4
    Friend Const formPants As Integer = 5

    ''' <summary>
    ''' TORSOFLAG through DEFAULTSFLAG run 1 to 6 without gaps.
    ''' </summary>
    Friend Const TORSOFLAG As Integer = 1                                           'Begin Flag Numbers
    Friend Const COLLARFLAG As Integer = 2
    Friend Const SLEEVEFLAG As Integer = 3
    Friend Const POCKETFLAG As Integer = 4
    Friend Const LOWERFLAG As Integer = 5
    Friend Const DEFAULTSFLAG As Integer = 6                                        'End Flag Numbers
    ''' <summary>
    ''' These three pant cuts and SlimCut to BootCut further down are separate scales that both
    ''' start at 1, so SlackCut equals SlimCut in value.
    ''' </summary>
    Friend Const SlackCut As Integer = 1                                            'Begin Pant Cuts
    Friend Const TrousersCut As Integer = 2
    Friend Const JeansCut As Integer = 3                                            'End Pant Cuts
    ''' <summary>
    ''' Front yoke codes stop at 4, while the back list below runs to 9, and the same name stem gets
    ''' different numbers by side: UShoulderGored is 1 but BShoulderGored is 5, so a value has to be
    ''' read together with its side. Both lists use 0 for no dart.
    ''' </summary>
    Friend Const FNoDart As Integer = 0                                             'Begin Front Yoke Dart Index
    Friend Const UShoulderGored As Integer = 1
    Friend Const UArmGored As Integer = 2
    Friend Const UNeckGored As Integer = 3
    Friend Const UCenterGored As Integer = 4                                        'End Front Yoke Dart Index
    Friend Const BNoDart As Integer = 0                                             'Begin Back Yoke Dart Index
    Friend Const BShoulderDart As Integer = 1
    Friend Const BNeckDart As Integer = 2
    Friend Const BArmscyeDart As Integer = 3
    Friend Const BCenterDart As Integer = 4
    Friend Const BShoulderGored As Integer = 5
    Friend Const BArmGored As Integer = 6
    Friend Const BArmscyeUnsewn As Integer = 7
    Friend Const BBackVent As Integer = 8
    Friend Const BActionPleat As Integer = 9                                        'End Back Yoke Dart Index
    ''' <summary>
    ''' Arm styles run 1 to 8 with no gaps.
    ''' </summary>
    Friend Const ClassicArm As Integer = 1                                          'Begin Arm Styles
    Friend Const CasualArm As Integer = 2
    Friend Const TShirtArm As Integer = 3
    Friend Const SleevelessArm As Integer = 4
    Friend Const StraightArm As Integer = 5
    Friend Const RaglanArm As Integer = 6
    Friend Const DolmanArm As Integer = 7
    Friend Const KimonoArm As Integer = 8                                           'End Arm Styles
    ''' <summary>
    ''' NoClosure is 0, the value of an Integer before any assignment. The values are not in
    ''' declaration order (SideButton 11 follows DiagonalClosure 12), 15 has no name, and
    ''' LBackButton is 100, so these codes are labels rather than a contiguous range.
    ''' </summary>
    Friend Const NoClosure As Integer = 0                                           'Begin Front Closure Index
    Friend Const SingleBreasted As Integer = 1
    Friend Const DoubleBreasted As Integer = 2
    Friend Const FrontZipper As Integer = 3
    Friend Const ButtonPlacket As Integer = 4
    Friend Const HiddenPlacket As Integer = 5
    Friend Const LBackZipper As Integer = 6
    Friend Const SideZipper As Integer = 7
    Friend Const ZipperFly As Integer = 8
    Friend Const ButtonFly As Integer = 9
    Friend Const SurpliceClosure As Integer = 10
    Friend Const DiagonalClosure As Integer = 12
    Friend Const SideButton As Integer = 11
    Friend Const SideGusset As Integer = 13
    Friend Const FrontOpening As Integer = 14
    Friend Const BandClosure As Integer = 16
    Friend Const LBackButton As Integer = 100                                       'End Front Closure Index
    ''' <summary>
    ''' Back closure codes restart at 1, so BBackZipper equals SingleBreasted, and LBackZipper in
    ''' the front list equals BackHooks here (both 6), although the scales are unrelated.
    ''' </summary>
    Friend Const BBackZipper As Integer = 1                                         'Begin Back Closure Index
    Friend Const BGusset As Integer = 2
    Friend Const BPlacket As Integer = 3
    Friend Const BOverlap As Integer = 4
    Friend Const BackOpening As Integer = 5
    Friend Const BackHooks As Integer = 6
    Friend Const BLaceClosure As Integer = 7                                        'End Back Closure Index
    ''' <summary>
    ''' Front necklines JewelNeck to TajNeck run 1 to 17 without gaps.
    ''' </summary>
    Friend Const JewelNeck As Integer = 1                                           'Begin Front Necklines
    Friend Const JeweledVeeNeck As Integer = 2
    Friend Const CrewNeck As Integer = 3
    Friend Const ScoopNeck As Integer = 4
    Friend Const VNeck As Integer = 5
    Friend Const CurvedVeeNeck As Integer = 6
    Friend Const BoatNeck As Integer = 7
    Friend Const VeeBoatNeck As Integer = 8
    Friend Const SquareNeck As Integer = 9
    Friend Const LapelNeck As Integer = 10
    Friend Const ShawlNeck As Integer = 11
    Friend Const SurpliceNeck As Integer = 12
    Friend Const BandNeck As Integer = 13
    Friend Const DiagonalNeck As Integer = 14
    Friend Const ShelleyNeck As Integer = 15
    Friend Const GatheredNeck As Integer = 16
    Friend Const TajNeck As Integer = 17
    ''' <summary>
    ''' VeeFrontNeck, CurvedShelleyNeck and SallyNeck all hold 100, so they cannot be told apart
    ''' from one another or from any other name set to 100 in these modules.
    ''' </summary>
    Friend Const VeeFrontNeck As Integer = 100
    Friend Const CurvedShelleyNeck As Integer = 100
    Friend Const SallyNeck As Integer = 100                                         'End Front Necklines
    ''' <summary>
    ''' Back necklines follow their own order, not the front's: ScoopNeck is 4 but BScoopNeck is 2,
    ''' and CrewNeck is 3 but BCrewNeck is 7, so a front neckline code cannot be reused as the
    ''' matching back code.
    ''' </summary>
    Friend Const BJewelNeck As Integer = 1                                          'Begin Back Necklines
    Friend Const BScoopNeck As Integer = 2
    Friend Const BVNeck As Integer = 3
    Friend Const BCurvedVeeNeck As Integer = 4
    Friend Const BSquareNeck As Integer = 5
    Friend Const BBoatNeck As Integer = 6
    Friend Const BCrewNeck As Integer = 7                                           'End Back Neckline Styles
    ''' <summary>
    ''' Facing types start at 0 for none, so an Integer that was never assigned reads as
    ''' NoNeckFacing.
    ''' </summary>
    Friend Const NoNeckFacing As Integer = 0                                        'Begin Neckline Facing Types.
    Friend Const NeckFacing As Integer = 1
    Friend Const NeckFacingSlit As Integer = 2
    Friend Const NeckBinding As Integer = 3                                         'End Neckline Facing Types.
    ''' <summary>
    ''' Sleeve styles run without gaps from 1 to 18, ending at MockTwoPcSlv; each name after it in
    ''' this list is 100.
    ''' </summary>
    Friend Const FacingSlv As Integer = 1                                           'Begin Sleeve Styles
    Friend Const SetInSlv As Integer = 2
    Friend Const BellSlv As Integer = 3
    Friend Const BishopSlv As Integer = 4
    Friend Const SplitSlv As Integer = 5
    Friend Const CapSlv As Integer = 6
    Friend Const ShortCapSlv As Integer = 7
    Friend Const PleatedSlv As Integer = 8
    Friend Const TwoPieceSlv As Integer = 9
    Friend Const OverarmSeamSlv As Integer = 10
    Friend Const OversizedSlv As Integer = 11
    Friend Const RaglanSlv As Integer = 12
    Friend Const DolmanSlv As Integer = 13
    Friend Const DartedSplitSlv As Integer = 14
    Friend Const BindingSlv As Integer = 15
    Friend Const KimonoSlv As Integer = 16
    Friend Const CenterPlacketSlv As Integer = 17
    Friend Const MockTwoPcSlv As Integer = 18
    ''' <summary>
    ''' Each name from TwoPcCurvedSlv to CircularSlv equals 100, including the cuff-named entries
    ''' such as PleatedCuffs and KnitCuffs, so a Select Case on a sleeve value stops at the first
    ''' arm that names any of them.
    ''' </summary>
    Friend Const TwoPcCurvedSlv As Integer = 100
    Friend Const ThreePcCurvedSlv As Integer = 100
    Friend Const SlitSlv As Integer = 100
    Friend Const ShortFlangeSlv As Integer = 100
    Friend Const ShirredSlv As Integer = 100
    Friend Const RuffleSlv As Integer = 100
    Friend Const RuchedSlv As Integer = 100
    Friend Const PuffSlv As Integer = 100
    Friend Const PuffedCapSlv As Integer = 100
    Friend Const PleatedCuffs As Integer = 100
    Friend Const PetalSlv As Integer = 100
    Friend Const PetalCuffs As Integer = 100
    Friend Const OffsetFlounceCuffs As Integer = 100
    Friend Const OffsetCircleSlv As Integer = 100
    Friend Const LegOMuttonSlv As Integer = 100
    Friend Const LanternSlv As Integer = 100
    Friend Const KnitCuffs As Integer = 100
    Friend Const JulietSlv As Integer = 100
    Friend Const JulietPointedSlv As Integer = 100
    Friend Const HandkerchiefCuffs As Integer = 100
    Friend Const HalfCircleSlv As Integer = 100
    Friend Const FlaredGoredSlv As Integer = 100
    Friend Const FlangeSlv As Integer = 100
    Friend Const FitFlareSlv As Integer = 100
    Friend Const DartedCapSlv As Integer = 100
    Friend Const CutOnCapSlv As Integer = 100
    Friend Const CowlSlv As Integer = 100
    Friend Const OffShoulderSlv As Integer = 100
    Friend Const DrapedSlv As Integer = 100
    Friend Const FullOffShoulderSlv As Integer = 100
    Friend Const CapeSlv As Integer = 100
    Friend Const ShapedTwoPcSlv As Integer = 100
    Friend Const CaftanSlv As Integer = 100
    Friend Const CircularSlv As Integer = 100
    ''' <summary>
    ''' The cuff codes start again at 1, so BarrelCuffs equals FacingSlv in value even though they
    ''' belong to different scales. Within this run, MockFrenchCuffs (8) is declared after TabCuffs
    ''' (9) and RibCuffs (10), and TieCuffs and StandOutCuffs share 100.
    ''' </summary>
    Friend Const BarrelCuffs As Integer = 1
    Friend Const FrenchCuffs As Integer = 2
    Friend Const BandCuffs As Integer = 3
    Friend Const WesternCuffs As Integer = 4
    Friend Const RollUpCuffs As Integer = 5
    Friend Const WingCuffs As Integer = 6
    Friend Const AngledCuffs As Integer = 7
    Friend Const TabCuffs As Integer = 9
    Friend Const RibCuffs As Integer = 10
    Friend Const MockFrenchCuffs As Integer = 8
    Friend Const ShirtCuffs As Integer = 11
    Friend Const CasingCuffs As Integer = 12
    Friend Const BindingCuffs As Integer = 13
    Friend Const FacingCuffs As Integer = 14
    Friend Const RuffleCuffs As Integer = 15
    Friend Const FlounceCuffs As Integer = 16
    Friend Const FacedZipperCuffs As Integer = 17
    Friend Const TieCuffs As Integer = 100
    Friend Const StandOutCuffs As Integer = 100
    ''' <summary>
    ''' Collar styles are an unbroken run from 1 to 36, ending at ShapedHoodCol; the further collar
    ''' names in modConstantsPMB each hold 100.
    ''' </summary>
    Friend Const ConvertibleCol As Integer = 1                                      'Begin Collar Styles
    Friend Const ShirtCol As Integer = 2
    Friend Const SportCol As Integer = 3
    Friend Const MandarinCol As Integer = 4
    Friend Const BandCol As Integer = 5
    Friend Const NehruCol As Integer = 6
    Friend Const WingTipCol As Integer = 7
    Friend Const KnitBandCol As Integer = 8
    Friend Const TurtleNeckCol As Integer = 9
    Friend Const TabCol As Integer = 10
    Friend Const RibbingCol As Integer = 11
    Friend Const FittedHoodCol As Integer = 12
    Friend Const VNeckCol As Integer = 13
    Friend Const SailorCol As Integer = 14
    Friend Const SailorInsetCol As Integer = 15
    Friend Const ItalianCol As Integer = 16
    Friend Const MockCowlCol As Integer = 17
    Friend Const NotchedCol As Integer = 18
    Friend Const RevereCol As Integer = 19
    Friend Const ShawlCol As Integer = 20
    Friend Const StandFallCol As Integer = 21
    Friend Const BoatNeckCol As Integer = 22
    Friend Const BindingCol As Integer = 23
    Friend Const VeeRibbingCol As Integer = 24
    Friend Const CrossOverCol As Integer = 25
    Friend Const DressShirtCol As Integer = 26
    Friend Const SportHoodCol As Integer = 27
    Friend Const HenleyCol As Integer = 28
    Friend Const MockTurtleneckCol As Integer = 29
    Friend Const FlatCol As Integer = 30
    Friend Const VeeNotchedCol As Integer = 31
    Friend Const VeeStarCol As Integer = 32
    Friend Const VeeWingCol As Integer = 33
    Friend Const VeeCloverCol As Integer = 34
    Friend Const CutOnBandCol As Integer = 35
    Friend Const ShapedHoodCol As Integer = 36
    ''' <summary>
    ''' Open collar styles use 0 for Collarless, and TraditionalLapel (1) equals StraightNotch (1)
    ''' in the lapel-notch list that follows.
    ''' </summary>
    Friend Const Collarless As Integer = 0                                          'Begin Open Collar Styles
    Friend Const TraditionalLapel As Integer = 1
    Friend Const PeakedLapel As Integer = 2
    Friend Const SquaredLapel As Integer = 3
    Friend Const StraightNotch As Integer = 1                                       'Begin Lapel Notch Styles
    Friend Const CloverNotch As Integer = 2
    ''' <summary>
    ''' NoWaistline is 0, which is also the value of an Integer before any assignment.
    ''' </summary>
    Friend Const NoWaistline As Integer = 0                                         'Begin Waistline Styles - No waistline given.
    Friend Const WaistLength As Integer = 1                                         'Natural waistline location.
    Friend Const EmpireLength As Integer = 2                                        'Above normal waistline to just under bustline
    Friend Const MidriffLength As Integer = 3                                       'Below bustline above waistline
    Friend Const DropLength As Integer = 4                                          'Below waistline
    ''' <summary>
    ''' SlimCut to BootCut are 1 to 5, a scale separate from SlackCut to JeansCut above.
    ''' </summary>
    Friend Const SlimCut As Integer = 1                                             'Begin Pant Cut Styles
    Friend Const TaperedCut As Integer = 2
    Friend Const FlaredCut As Integer = 3
    Friend Const StraightCut As Integer = 4
    Friend Const BootCut As Integer = 5
    ''' <summary>
    ''' Waistband through WaistCurved run 1 to 9 with no gaps; the facing names added in
    ''' modConstantsPMB hold 100.
    ''' </summary>
    Friend Const Waistband As Integer = 1                                           'Begin Waistline Facing Styles
    Friend Const WaistFacing As Integer = 2
    Friend Const WaistCasing As Integer = 3
    Friend Const WaistElasticBack As Integer = 4
    Friend Const WaistElasticFront As Integer = 5
    Friend Const WaistContoured As Integer = 6
    Friend Const WaistDrawstring As Integer = 7
    Friend Const WaistRibbing As Integer = 8
    Friend Const WaistCurved As Integer = 9                                         'End Waistline Facing Styles
    ''' <summary>
    ''' WaistFitted, WaistSemiFitted and WaistUnFitted restart at 1 after the facing list, so
    ''' WaistFitted equals Waistband in value.
    ''' </summary>
    Friend Const WaistFitted As Integer = 1
    Friend Const WaistSemiFitted As Integer = 2
    Friend Const WaistUnFitted As Integer = 3
    ''' <summary>
    ''' The yoke seam codes are declared out of order (YokeSeamArmscye 3 before YokeSeamShoulder 2),
    ''' so in numeric order 1 to 5 they are chest, shoulder, armscye, neck and tuxedo.
    ''' </summary>
    Friend Const YokeSeamChest As Integer = 1
    Friend Const YokeSeamArmscye As Integer = 3
    Friend Const YokeSeamShoulder As Integer = 2
    Friend Const YokeSeamNeck As Integer = 4
    Friend Const YokeSeamTuxedo As Integer = 5
    ''' <summary>
    ''' YokeStyleStraight to YokeStyleWestern are 1 to 4; YokeStyleTieFront in modConstantsPMB is
    ''' 100.
    ''' </summary>
    Friend Const YokeStyleStraight As Integer = 1                                   'Begin Yoke Style Styles
    Friend Const YokeStyleCurved As Integer = 2
    Friend Const YokeStyleVee As Integer = 3
    Friend Const YokeStyleWestern As Integer = 4
    ''' <summary>
    ''' HemStraight to HemCurved are 1 to 6, and HemHighLow and HemVSide both hold 100.
    ''' </summary>
    Friend Const HemStraight As Integer = 1                                         'Begin HemTypes
    Friend Const HemShirtTail As Integer = 2
    Friend Const HemWeskit As Integer = 3
    Friend Const HemRoundFront As Integer = 4
    Friend Const HemRoundSide As Integer = 5
    Friend Const HemCurved As Integer = 6
    Friend Const HemHighLow As Integer = 100
    Friend Const HemVSide As Integer = 100
    ''' <summary>
    ''' Pant hem codes run 1 to 5 without gaps.
    ''' </summary>
    Friend Const PantHemStirrups As Integer = 1                                     'Begin Pant Hem Styles
    Friend Const PantHemBand As Integer = 2
    Friend Const PantHemCuffs As Integer = 3
    Friend Const PantHemRibbing As Integer = 4
    Friend Const PantHemCasing As Integer = 5
    ''' <summary>
    ''' The skirt hem list has a gap and a repeat: no name takes 1, and SkirtHemBand and HemFlared
    ''' are both 2, so a value of 2 does not say which of the two was chosen. SkirtHemNone is 0.
    ''' </summary>
    Friend Const SkirtHemNone As Integer = 0                                        'Begin Skirt Hem Styles
    Friend Const SkirtHemBand As Integer = 2
    Friend Const SkirtHemRibbing As Integer = 4
    Friend Const HemFlared As Integer = 2
    Friend Const HemGores As Integer = 3                                            'End Skirt Hem Styles
    ''' <summary>
    ''' Shawl notch codes are 1 to 3.
    ''' </summary>
    Friend Const ShawlVNotch As Integer = 1                                         'Begin Shawl Notch Styles
    Friend Const ShawlSquareNotch As Integer = 2
    Friend Const ShawlRoundNotch As Integer = 3                                     'End Shawl Notch Styles
    ''' <summary>
    ''' Pocket codes cover 1 to 10 but are declared out of order: pktWestern is 6 and pktScoop 7,
    ''' pktSlash 8 and pktJeans 9.
    ''' </summary>
    Friend Const pktZipPouch As Integer = 1                                         'Begin Pocket Styles
    Friend Const pktWelt As Integer = 2
    Friend Const pktInseam As Integer = 3
    Friend Const pktControl As Integer = 4
    Friend Const pktTrouser As Integer = 5
    Friend Const pktScoop As Integer = 7
    Friend Const pktWestern As Integer = 6
    Friend Const pktJeans As Integer = 9
    Friend Const pktSlash As Integer = 8
    Friend Const pktFrontHip As Integer = 10
    ''' <summary>
    ''' Pant lengths run 1 to 5 without gaps.
    ''' </summary>
    Friend Const PantLenShorts As Integer = 1                                       'Begin Pant Lengths
    Friend Const PantLenBermuda As Integer = 2
    Friend Const PantLenKnee As Integer = 3
    Friend Const PantLenCapri As Integer = 4
    Friend Const PantLenAnkle As Integer = 5
    ''' <summary>
    ''' Pleat codes run 1 to 5 without gaps.
    ''' </summary>
    Friend Const CfPleat As Integer = 1                                             'Begin Waistline Pleat Styles
    Friend Const CbPleat As Integer = 2
    Friend Const SsPleat As Integer = 3
    Friend Const FKickPleat As Integer = 4
    Friend Const BKickPleat As Integer = 5
    ''' <summary>
    ''' Sleeve length codes run 1 to 4.
    ''' </summary>
    Friend Const SlvLenShort As Integer = 1                                         'Begin Set-In Sleeve Length Styles
    Friend Const SlvLenElbow As Integer = 2
    Friend Const SlvLenThreeQtr As Integer = 3
    Friend Const SlvLenWrist As Integer = 4
    ''' <summary>
    ''' Sleeve seam codes skip 5 and 6, jumping from slvSeamFlared (4) to slvSeamCutOn (7); the
    ''' wrist and elbow dart seams in modConstantsPMB are 100.
    ''' </summary>
    Friend Const slvSeamTapered As Integer = 1                                      'Begin Sleeve Seam Styles
    Friend Const slvSeamStraight As Integer = 2
    Friend Const slvSeamCurved As Integer = 3
    Friend Const slvSeamFlared As Integer = 4
    Friend Const slvSeamCutOn As Integer = 7
    Friend Const slvSeamSewnOn As Integer = 8
    Friend Const slvSeamPinnedOn As Integer = 9
    ''' <summary>
    ''' Sleeve hem codes run 1 to 7.
    ''' </summary>
    Friend Const slvHemStraight As Integer = 1                                      'Begin Sleeve Hem Styles
    Friend Const slvHemCurved As Integer = 2
    Friend Const slvHemGathered As Integer = 3
    Friend Const slvHemPleated As Integer = 4
    Friend Const slvHemNotched As Integer = 5
    Friend Const slvHemPointed As Integer = 6
    Friend Const slvHemWingTip As Integer = 7
    ''' <summary>
    ''' dtDarts is 1 and dtTrouserPleats 2, while dtPrincess in modConstantsPMB is 100.
    ''' </summary>
    Friend Const dtDarts As Integer = 1                                             'Begin Dart Types
    Friend Const dtTrouserPleats As Integer = 2
    ''' <summary>
    ''' Leotard cuts run 1 to 4.
    ''' </summary>
    Friend Const leoHipCut As Integer = 1                                           'Begin Leotard Cut Styles
    Friend Const leoHighHipCut As Integer = 2
    Friend Const leoThighCut As Integer = 3
    Friend Const leoLittleBoy As Integer = 4
    ''' <summary>
    ''' Jacket lengths are 1 to 3, while DressLength in modConstantsPMB is 0.
    ''' </summary>
    Friend Const ShortLength As Integer = 1                                         'Begin Jacket Length Styles
    Friend Const KneeLength As Integer = 2
    Friend Const LongLength As Integer = 3
    ''' <summary>
    ''' Historic sleeves start at 3, leave 7 unnamed, and share numbers with the main sleeve scale:
    ''' LappetSlv equals BellSlv (3) and HouppelandeSlv equals BishopSlv (4), so only the context
    ''' tells them apart.
    ''' </summary>
    Friend Const LappetSlv As Integer = 3                                           'Begin Historic Sleeve Styles
    Friend Const HouppelandeSlv As Integer = 4
    Friend Const KirtleSlv As Integer = 5
    Friend Const ShapedSlv As Integer = 6
    Friend Const CutOutSlv As Integer = 8
    Friend Const TwoPcHouppelandeSlv As Integer = 9
    ''' <summary>
    ''' Zipper types begin at 0, so ZipTypeCentered is the value an Integer holds before any
    ''' assignment.
    ''' </summary>
    Friend Const ZipTypeCentered As Integer = 0                                     'Begin Zipper Types
    Friend Const ZipTypeLapped As Integer = 1
    Friend Const ZipTypeInvisible As Integer = 2
    Friend Const ZipTypeSeparating As Integer = 3
    Friend Const ZipTypeExposed As Integer = 4
    ''' <summary>
    ''' Both panel types and both train types equal 100, so panelCrossed cannot be distinguished
    ''' from panelInset by value, nor TrainCutOn from TrainDetached.
    ''' </summary>
    Friend Const panelCrossed As Integer = 100                                      'Begin Panel Types
    Friend Const panelInset As Integer = 100
    Friend Const TrainCutOn As Integer = 100                                        'Begin Train Types
    Friend Const TrainDetached As Integer = 100
    ''' <summary>
    ''' Pattern pieces run 1 to 16 without gaps. Through 13, odd numbers are fronts and even numbers
    ''' backs, but patSFacingFront is 14 and patFacingBack is 15, so parity alone does not tell
    ''' front from back.
    ''' </summary>
    Friend Const patFront As Integer = 1                                            'Begin Patterns Index
    Friend Const patBack As Integer = 2
    Friend Const patCFront As Integer = 3
    Friend Const patCBack As Integer = 4
    Friend Const patSSFront As Integer = 5
    Friend Const patSSBack As Integer = 6
    Friend Const patSFront As Integer = 7
    Friend Const patSBack As Integer = 8
    Friend Const patYFront As Integer = 9
    Friend Const patYBack As Integer = 10
    Friend Const patYSFront As Integer = 11
    Friend Const patYSBack As Integer = 12
    Friend Const patFacingFront As Integer = 13
    Friend Const patSFacingFront As Integer = 14
    Friend Const patFacingBack As Integer = 15
    Friend Const patSFacingBack As Integer = 16                                     'End Patterns Index

    ''' <summary>
    ''' The dividers are Friend fields, not constants, so they are shared by the whole program, and
    ''' an assignment anywhere changes what every later reader gets. Each doubled quote in the
    ''' literal yields one quote character, so the stored text is a div whose class attribute names
    ''' a style and whose content is a row of = signs.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    ''' <summary>
    ''' The Gold pair uses the style-orange-dashed class, and the Gray pair uses
    ''' style-dk-gray-dashed.
    ''' </summary>
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"
    ''' <summary>
    ''' The SM variants carry the same classes with a shorter run of = signs; only blue has the
    ''' still shorter Meas variant below.
    ''' </summary>
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>"

End Module
