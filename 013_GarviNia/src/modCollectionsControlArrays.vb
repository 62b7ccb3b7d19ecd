''' <summary>
''' Binds the controls of one garment form at a time to a shared set of variables and index-keyed
''' arrays, so code elsewhere can work through one common set of names whichever form is active.
''' Each of the four loaders reads from a single form (frmHistoric, frmEDresses, frmEthnic or
''' frmESkirts) and overwrites only the shared references it names. Names and array slots it does
''' not set keep whatever an earlier loader stored there. Option buttons mostly go into array slots
''' numbered like the digits that end their control names, so many arrays end up sparse. A loader
''' must run before other code reads these shared names for that form.
''' </summary>
Module modCollectionsControlArrays
    
    ''' <summary>
    ''' Points the shared names at frmHistoric's controls. It binds no neck-style, dart, skirt-style
    ''' or sleeve-treatment lists and no pocket arrays. It also binds text boxes, not combo boxes,
    ''' for sleeve hem, sleeve length and train length. Code that reads the names this loader skips
    ''' sees whatever an earlier loader left in them.
    ''' </summary>
    Friend Sub LoadHistoricControlArrays()
        
        ' lstMainStyles is set by every loader, each time from the form's own lstStyles list. It
        ' is the one list name that is refreshed whichever form is loaded.
        lstMainStyles = frmHistoric.lstStyles
        lstSleeveStyles = frmHistoric.lstSleeveStyles
        lstCollarStyles = frmHistoric.lstCollarStyles
        ' The cuff list comes from a control called lstSleeveCuffs here, while the dress and
        ' ethnic loaders take it from lstCuffStyles. Only the shared name is common.
        lstSleeveCuffStyles = frmHistoric.lstSleeveCuffs
        'tool buttons
        tabAll = frmHistoric.tabAll
        ' The toolbar references are rebound by every loader. Handlers written against these names
        ' therefore act on the buttons of whichever form was loaded last.
        tbHome = frmHistoric.tbHome
        tbCharts = frmHistoric.tbCharts
        tbDefaults = frmHistoric.tbDefaults
        tbSave = frmHistoric.tbSave
        tbPrint = frmHistoric.tbPrint
        tbGuideSheet = frmHistoric.tbGuideSheet
        tbSloper = frmHistoric.tbSloper
        tbHelp = frmHistoric.tbHelp
        tbZoomAll = frmHistoric.tbZoomAll
        tbZoomWin = frmHistoric.tbZoomWin
        tbFullScreen = frmHistoric.tbFullScreen
        tbEase = frmHistoric.tbEase
        ' tbDecimal is set to Nothing, not left alone, so it stops referring to another form's
        ' button once this loader runs. Code that touches tbDecimal must allow for Nothing while
        ' the historic form is the one loaded.
        tbDecimal = Nothing
        'Top Tabs
        CAD1 = frmHistoric.CAD1
        ' CAD1 to CAD3 are filled the same way by all four loaders. Each reference always points
        ' at the CAD control of the form loaded last.
        CAD2 = frmHistoric.CAD2
        CAD3 = frmHistoric.CAD3
        'style selector
        picStyle = frmHistoric.picStyle
        'summary controls
        rtfSummary = frmHistoric.rtfSummary
        ' Like the CAD controls, the summary, defaults and dimensions rich-text boxes are rebound
        ' by every loader. Writes through these names land in the current form.
        rtfDefaults = frmHistoric.rtfDefaults
        rtfDimensions = frmHistoric.rtfDimensions
        'combo boxes
        cmbSeams = frmHistoric.cmbSeams
        cmbChestEase = frmHistoric.cmbChestEase
        cmbWaistEase = frmHistoric.cmbWaistEase
        cmbHipEase = frmHistoric.cmbHipEase
        ' cmbCrotchEase is bound here and by the ethnic loader only. After a dress or skirt load
        ' it still refers to the control of whichever of these two forms set it last, or keeps its
        ' earlier value if neither did.
        cmbCrotchEase = frmHistoric.cmbCrotchEase

        cmbFNeckDepth = frmHistoric.cmbFNeckDepth
        cmbBNeckDepth = frmHistoric.cmbBNeckDepth

        cmbNeckWidth = frmHistoric.cmbNeckWidth
        cmbCollar = frmHistoric.cmbCollar

        ' The shoulder, armhole and side-point combos share names with the dress and ethnic
        ' loaders. The skirt loader leaves them untouched.
        cmbShoulderHeight = frmHistoric.cmbShoulderHeight
        cmbShoulderLength = frmHistoric.cmbShoulderLength
        cmbShoulderPoint = frmHistoric.cmbShoulderPoint

        cmbArmhole = frmHistoric.cmbArmhole
        cmbRaiseWaist = frmHistoric.cmbRaiseWaist
        cmbButton = frmHistoric.cmbButton
        cmbZipperType = frmHistoric.cmbZipperType

        cmbBodiceGathers = frmHistoric.cmbBodiceGathers
        cmbSkirtGathers = frmHistoric.cmbSkirtGathers

        ' cmbBodiceLength and cmbCfLength, like cmbCfWaistDepth and cmbCbWaistDepth below, are
        ' bound only by this loader.
        cmbBodiceLength = frmHistoric.cmbBodiceLength
        cmbCfLength = frmHistoric.cmbCfLength
        cmbSkirtLength = frmHistoric.cmbSkirtLength
        ' Train length is a text box here, while the dress and skirt loaders bind cmbTrainLength
        ' instead. No single loader refreshes both names, so each keeps its old reference when the
        ' other is set.
        txtTrainLength = frmHistoric.txtTrainLength
        cmbFlare = frmHistoric.cmbFlare
        cmbGodetHeight = frmHistoric.cmbGodetHeight
        cmbGodetWidth = frmHistoric.cmbGodetWidth

        cmbCfWaistDepth = frmHistoric.cmbCfWaistDepth
        cmbCbWaistDepth = frmHistoric.cmbCbWaistDepth
        cmbFLDartLength = frmHistoric.cmbFLDartLength
        cmbFUDartLength = frmHistoric.cmbFUDartLength
        'text boxes
        txtSleeveHemCir = frmHistoric.txtSleeveHem
        txtSleeveLength = frmHistoric.txtSleeveLength
        cmbSleeveCuffWidth = frmHistoric.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmHistoric.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmHistoric.cmbSleeveCapHeight
        cmbSleeveGathers = frmHistoric.cmbSleeveGathers
        cmbSleeveFlare = frmHistoric.cmbSleeveFlare
        cmbSleeveElbowCir = frmHistoric.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmHistoric.cmbSleeveElbowDepth

        ' The cmbA* names are filled from the form's cmbMisc* controls, and no other loader sets
        ' them.
        cmbAWidth = frmHistoric.cmbMiscWidth
        cmbALength = frmHistoric.cmbMiscLength
        cmbACircum = frmHistoric.cmbMiscCircum
        cmbAHeight = frmHistoric.cmbMiscHeight
        cmbADepth = frmHistoric.cmbMiscDepth
        cmbRuffleWidth = frmHistoric.cmbRuffleWidth
        cmbRuffleGathers = frmHistoric.cmbRuffleGathers
        'option button arrays
        UClosureBtns(0) = frmHistoric.optClosure0
        ' Slots used here are 0, 1, 3, 15, 17 and 18, so whatever UClosureBtns is declared as must
        ' accept index 18. Slots 2, 4 to 14 and 16 are not touched. After a dress load followed by
        ' this one, for example, slots 2 and 4 to 8 still hold dress-form buttons.
        UClosureBtns(1) = frmHistoric.optClosure1
        UClosureBtns(3) = frmHistoric.optClosure3
        UClosureBtns(15) = frmHistoric.optClosure15
        UClosureBtns(17) = frmHistoric.optClosure17
        UClosureBtns(18) = frmHistoric.optClosure18

        BClosureBtns(0) = frmHistoric.optBClosure0
        BClosureBtns(1) = frmHistoric.optBClosure1
        BClosureBtns(2) = frmHistoric.optBClosure2
        BClosureBtns(3) = frmHistoric.optBClosure3
        BClosureBtns(5) = frmHistoric.optBClosure5
        ' Slot 16 is filled only by this loader. Slot 20 is filled here and by the dress loader
        ' but not by the ethnic one, so after an ethnic load it keeps its previous button.
        BClosureBtns(16) = frmHistoric.optBClosure16
        BClosureBtns(20) = frmHistoric.optBClosure20

        ' Hem-sweep slot 3, which the other three loaders fill, is not assigned here and keeps any
        ' earlier form's button.
        HemSweepBtns(1) = frmHistoric.optHemSweep1
        HemSweepBtns(2) = frmHistoric.optHemSweep2
        HemSweepBtns(4) = frmHistoric.optHemSweep11

        ' Front-neck option buttons are kept in an array only by this loader; the dress and ethnic
        ' loaders bind lstFNeckStyles and lstBNeckStyles instead. The slots jump to 28 and 37, so
        ' the array must accept index 37.
        FNeckBtns(1) = frmHistoric.optFNeck1
        FNeckBtns(2) = frmHistoric.optFNeck2
        FNeckBtns(3) = frmHistoric.optFNeck3
        FNeckBtns(5) = frmHistoric.optFNeck5
        FNeckBtns(6) = frmHistoric.optFNeck6
        FNeckBtns(28) = frmHistoric.optFNeck28
        FNeckBtns(37) = frmHistoric.optFNeck37

        ' NeckFinishBtns slots 0 to 3 are filled only here, from the form's optFacing buttons.
        NeckFinishBtns(0) = frmHistoric.optFacing0
        NeckFinishBtns(1) = frmHistoric.optFacing1
        NeckFinishBtns(2) = frmHistoric.optFacing2
        NeckFinishBtns(3) = frmHistoric.optFacing3

        ' This loader uses sleeve-seam slots 7 to 9, while the dress and ethnic loaders use 1 to
        ' 6. The two ranges never overlap, so buttons from another form can remain in slots 1 to 6
        ' after this runs.
        SleeveSeamBtns(7) = frmHistoric.optSleeveSeam7
        SleeveSeamBtns(8) = frmHistoric.optSleeveSeam8
        SleeveSeamBtns(9) = frmHistoric.optSleeveSeam9

        ' CorsetTabBtns and chkLacingAdj are set by no other loader.
        CorsetTabBtns(1) = frmHistoric.optTabs1
        CorsetTabBtns(2) = frmHistoric.optTabs2

        chkLacingAdj = frmHistoric.chkLacing

        ' The neck up/down and left/right controls and their reset buttons use the same shared
        ' names in the historic, dress and ethnic loaders. The skirt loader leaves all of them as
        ' they were.
        seBNeckUpDown = frmHistoric.seBNeckUpDown
        seBNeckLeftRight = frmHistoric.seBNeckLeftRight
        seFNeckUpDown = frmHistoric.seFNeckUpDown
        seFNeckLeftRight = frmHistoric.seFNeckLeftRight
        btnFNeckReset = frmHistoric.btnFNeckReset
        btnBNeckReset = frmHistoric.btnBNeckReset

        ' The armhole controls follow the same pattern as the neck group above and are also
        ' skipped by the skirt loader.
        seBArmUpDown = frmHistoric.seBArmUpDown
        seBArmLeftRight = frmHistoric.seBArmLeftRight
        seFArmUpDown = frmHistoric.seFArmUpDown
        seFArmLeftRight = frmHistoric.seFArmLeftRight
        btnFArmReset = frmHistoric.btnFArmReset
        btnBArmReset = frmHistoric.btnBArmReset

        cmbFacings = frmHistoric.cmbFacings
        ' Every loader fills cmbHemWidth from a form control named cmbHem, so the shared name
        ' differs from the form's name in all four places.
        cmbHemWidth = frmHistoric.cmbHem
        cmbBustCupAdj = frmHistoric.cmbBustCupAdj
        cmbDartOverride = frmHistoric.cmbDartOverride
        cmbDartPtVert = frmHistoric.cmbDartPtVert
        cmbDartPtHorz = frmHistoric.cmbDartPtHorz
        ' cmbTorsoCir is bound only here, from a control named cmbTorsoCirc.
        cmbTorsoCir = frmHistoric.cmbTorsoCirc
        cmbBLDartLength = frmHistoric.cmbBLDartLength
        cmbBUDartLength = frmHistoric.cmbBUDartLength
        cmbSideArmPoint = frmHistoric.cmbSideArmPoint
        cmbSideWaistPoint = frmHistoric.cmbSideWaistPoint
        cmbSideHipPoint = frmHistoric.cmbSideHipPoint

    End Sub

    ''' <summary>
    ''' Points the shared names at frmEDresses's controls. It matches the ethnic loader closely. It
    ''' adds the trim, inset, panel, tier, yoke-style and bodice-style arrays plus cmbLYokeDepth and
    ''' cmbTrainLength, and omits chkSfBoxPleat, cmbSsDrop, cmbLowWaist, cmbSkirtLength and
    ''' cmbCrotchEase. The names it omits keep whatever an earlier loader set.
    ''' </summary>
    Friend Sub LoadEDressControlArrays()
        lstMainStyles = frmEDresses.lstStyles
        ' The skirt, neck, dart and sleeve-treatment lists are bound by this loader and the ethnic
        ' one only.
        lstSkirtStyles = frmEDresses.lstSkirtStyle
        lstFNeckStyles = frmEDresses.lstFNeckStyles
        lstBNeckStyles = frmEDresses.lstBNeckStyles
        lstFrontDarts = frmEDresses.lstFrontDarts
        lstBackDarts = frmEDresses.lstBackDarts
        lstCollarStyles = frmEDresses.lstCollarStyles
        lstSleeveStyles = frmEDresses.lstSleeveStyles
        lstSleeveCuffStyles = frmEDresses.lstCuffStyles
        lstSleeveTreatments = frmEDresses.lstSleeveTreatment
        'tool buttons
        tabAll = frmEDresses.tabAll
        tbHome = frmEDresses.tbHome
        tbCharts = frmEDresses.tbCharts
        tbDefaults = frmEDresses.tbDefaults
        tbSave = frmEDresses.tbSave
        tbPrint = frmEDresses.tbPrint
        tbGuideSheet = frmEDresses.tbGuideSheet
        tbSloper = frmEDresses.tbSloper
        tbHelp = frmEDresses.tbHelp
        tbZoomAll = frmEDresses.tbZoomAll
        tbZoomWin = frmEDresses.tbZoomWin
        tbFullScreen = frmEDresses.tbFullScreen
        tbEase = frmEDresses.tbEase
        ' Gives tbDecimal a live button again after a historic load has set it to Nothing.
        tbDecimal = frmEDresses.tbDecimal

        'summary controls
        rtfSummary = frmEDresses.rtfSummary
        rtfDefaults = frmEDresses.rtfDefaults
        rtfDimensions = frmEDresses.rtfDimensions
        'Top Tabs
        CAD1 = frmEDresses.CAD1
        CAD2 = frmEDresses.CAD2
        CAD3 = frmEDresses.CAD3

        ' chkBeltFront is bound here and by the ethnic loader only.
        chkBeltFront = frmEDresses.chkBeltFront

        'combo boxes
        cmbBustCupAdj = frmEDresses.cmbBustCupAdj
        cmbFNeckDepth = frmEDresses.cmbFNeckDepth
        cmbBNeckDepth = frmEDresses.cmbBNeckDepth
        ' cmbNeckPoint and cmbNeckSplit are shared with the ethnic loader only.
        cmbNeckPoint = frmEDresses.cmbNeckPoint

        cmbNeckWidth = frmEDresses.cmbNeckWidth
        cmbNeckSplit = frmEDresses.cmbNeckSplit
        cmbButton = frmEDresses.cmbButton
        cmbZipperType = frmEDresses.cmbZipperType
        ' cmbStretch is bound by this, the ethnic and the skirt loader, not the historic one.
        cmbStretch = frmEDresses.cmbStretch
        cmbStrapWidth = frmEDresses.cmbStrapWidth
        cmbSideDartPos = frmEDresses.cmbSideDartPos
        cmbShoulderDartPos = frmEDresses.cmbShoulderDartPos

        cmbBShoulderDartLen = frmEDresses.cmbBShoulderDartLen
        cmbFLDartLength = frmEDresses.cmbFLDartLength
        cmbBLDartLength = frmEDresses.cmbBLDartLength
        cmbFUDartLength = frmEDresses.cmbFUDartLength
        cmbBUDartLength = frmEDresses.cmbBUDartLength
        ' The back torso dart position combo is named cmbBTorsoDartPos on the form and
        ' cmbBTorsoDartPosition in the shared set.
        cmbBTorsoDartPosition = frmEDresses.cmbBTorsoDartPos

        cmbSideArmPoint = frmEDresses.cmbSideArmPoint
        cmbSideWaistPoint = frmEDresses.cmbSideWaistPoint
        cmbSideHipPoint = frmEDresses.cmbSideHipPoint

        cmbShoulderHeight = frmEDresses.cmbShoulderHeight
        cmbShoulderLength = frmEDresses.cmbShoulderLength
        cmbShoulderPoint = frmEDresses.cmbShoulderPoint
        cmbArmhole = frmEDresses.cmbArmhole

        cmbDartOverride = frmEDresses.cmbDartOverride
        cmbBodiceGathers = frmEDresses.cmbBodiceGathers
        cmbDartPtVert = frmEDresses.cmbDartPtVert
        cmbDartPtHorz = frmEDresses.cmbDartPtHorz
        cmbFYokeDepth = frmEDresses.cmbFYokeDepth
        cmbBYokeDepth = frmEDresses.cmbBYokeDepth
        ' cmbLength and cmbHipDepth are shared with the ethnic and skirt loaders.
        cmbLength = frmEDresses.cmbLength
        cmbHipDepth = frmEDresses.cmbHipDepth
        ' The four pocket-measure combos are bound by the dress, ethnic and skirt loaders alike.
        cmbLPocketHeight = frmEDresses.cmbLPocketHeight
        cmbPktDepth = frmEDresses.cmbPktDepth
        cmbPktOpen = frmEDresses.cmbPktOpen
        cmbPktBag = frmEDresses.cmbPktBag

        ' Here sleeve hem and sleeve length are combo boxes, replacing the historic loader's
        ' text-box names. The text-box names themselves are left unchanged.
        cmbSleeveHemCir = frmEDresses.cmbSleeveHem
        cmbSleeveCuffWidth = frmEDresses.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmEDresses.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmEDresses.cmbSleeveCapHeight
        cmbSleeveLength = frmEDresses.cmbSleeveLength
        cmbSleeveHemWidth = frmEDresses.cmbSleeveHemWidth
        cmbSleeveGathers = frmEDresses.cmbSleeveGathers
        cmbSleeveFlare = frmEDresses.cmbSleeveFlare
        cmbSleeveElbowCir = frmEDresses.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmEDresses.cmbSleeveElbowDepth
        cmbSleevePleatWidth = frmEDresses.cmbSleevePleatWidth
        ' chkSleeveGusset, cmbSleeveHemWidth and cmbSleevePleatWidth are shared with the ethnic
        ' loader only.
        chkSleeveGusset = frmEDresses.chkSleeveGusset

        cmbCollar = frmEDresses.cmbCollar
        cmbCollarPoints = frmEDresses.cmbCollarPoints
        cmbCollarSpread = frmEDresses.cmbCollarSpread
        cmbCfExtension = frmEDresses.cmbCfExtension
        cmbCbExtension = frmEDresses.cmbCbExtension
        cmbFlare = frmEDresses.cmbFlare
        cmbFlareDepth = frmEDresses.cmbFlareDepth
        cmbGodetHeight = frmEDresses.cmbGodetHeight
        cmbGodetWidth = frmEDresses.cmbGodetWidth
        cmbRuffleWidth = frmEDresses.cmbRuffleWidth
        cmbRuffleGathers = frmEDresses.cmbRuffleGathers
        cmbFHemDepth = frmEDresses.cmbFHemDepth

        cmbPleatWidth = frmEDresses.cmbPleatWidth
        cmbNumPleats = frmEDresses.cmbNumPleats
        cmbSkirtGathers = frmEDresses.cmbSkirtGathers
        ' cmbLYokeDepth is bound here and by the skirt loader, but not by the ethnic loader.
        cmbLYokeDepth = frmEDresses.cmbLYokeDepth
        cmbKickPleat = frmEDresses.cmbKickPleat
        cmbBlousing = frmEDresses.cmbBlousing
        cmbRaiseWaist = frmEDresses.cmbRaiseWaist
        cmbBeltWidth = frmEDresses.cmbBeltWidth

        cmbChestEase = frmEDresses.cmbChestEase
        cmbWaistEase = frmEDresses.cmbWaistEase
        cmbHipEase = frmEDresses.cmbHipEase
        cmbSeams = frmEDresses.cmbSeams
        cmbFacings = frmEDresses.cmbFacings
        cmbHemWidth = frmEDresses.cmbHem
        ' cmbWaistband comes from the same-named control here and in the ethnic and skirt loaders.
        ' The knee, hem-circumference and pant-length combos that follow are bound only by this
        ' loader and the ethnic one.
        cmbWaistband = frmEDresses.cmbWaistband
        cmbKneeDepth = frmEDresses.cmbKneeDepth
        cmbHemCir = frmEDresses.cmbHemCir
        cmbPantLength = frmEDresses.cmbPantLength

        'option button arrays
        WaistBtns(3) = frmEDresses.optWaist3
        ' Only waist slots 3 and 12 are filled here. The skirt loader fills 1 to 11 and the ethnic
        ' loader 3, 9, 12 and 15, so slot 12 after a skirt load still holds a dress or ethnic
        ' button.
        WaistBtns(12) = frmEDresses.optWaist12
        ' YokeStyleBtns is filled by this loader alone.
        YokeStyleBtns(1) = frmEDresses.optYokeStyle1
        YokeStyleBtns(2) = frmEDresses.optYokeStyle2
        YokeStyleBtns(3) = frmEDresses.optYokeStyle3

        FWaistShapeBtns(1) = frmEDresses.optFWaistStyle1
        FWaistShapeBtns(2) = frmEDresses.optFWaistStyle2
        FWaistShapeBtns(3) = frmEDresses.optFWaistStyle3
        BWaistShapeBtns(1) = frmEDresses.optBWaistStyle1
        BWaistShapeBtns(2) = frmEDresses.optBWaistStyle2
        BWaistShapeBtns(3) = frmEDresses.optBWaistStyle3

        ' Body-length slots run 0 to 4 and are shared with the ethnic loader, which fills the same
        ' five slots.
        ULengthBtns(0) = frmEDresses.optBodLength0
        ULengthBtns(1) = frmEDresses.optBodLength1
        ULengthBtns(2) = frmEDresses.optBodLength2
        ULengthBtns(3) = frmEDresses.optBodLength3
        ULengthBtns(4) = frmEDresses.optBodLength4

        SheathLengthBtns(1) = frmEDresses.optSheathLength1
        SheathLengthBtns(2) = frmEDresses.optSheathLength2
        SheathLengthBtns(3) = frmEDresses.optSheathLength3
        SheathLengthBtns(4) = frmEDresses.optSheathLength4
        SheathLengthBtns(5) = frmEDresses.optSheathLength5
        SheathLengthBtns(6) = frmEDresses.optSheathLength6
        ' Flounce slots 1 to 5 are filled identically by the dress, ethnic and skirt loaders.
        SkirtFlounceBtns(1) = frmEDresses.optFlounce1
        SkirtFlounceBtns(2) = frmEDresses.optFlounce2
        SkirtFlounceBtns(3) = frmEDresses.optFlounce3
        SkirtFlounceBtns(4) = frmEDresses.optFlounce4
        SkirtFlounceBtns(5) = frmEDresses.optFlounce5
        ' TrimBtns is filled only by this loader.
        TrimBtns(1) = frmEDresses.optTrim1
        TrimBtns(2) = frmEDresses.optTrim2
        TrimBtns(3) = frmEDresses.optTrim3
        TrimBtns(4) = frmEDresses.optTrim4
        TrimBtns(5) = frmEDresses.optTrim5
        ' InsetBtns holds the form's optInsetPanel buttons here, while the skirt loader puts
        ' optInsetPleats buttons in slots 1 and 2. The same array therefore holds different kinds
        ' of button depending on the last loader. Slot 3 is set only here.
        InsetBtns(1) = frmEDresses.optInsetPanel1
        InsetBtns(2) = frmEDresses.optInsetPanel2
        InsetBtns(3) = frmEDresses.optInsetPanel3
        ' PanelBtns and TierBtns are filled here and by the skirt loader, each with slots 1 to 3.
        PanelBtns(1) = frmEDresses.optPanelStyle1
        PanelBtns(2) = frmEDresses.optPanelStyle2
        PanelBtns(3) = frmEDresses.optPanelStyle3
        TierBtns(1) = frmEDresses.optTiers1
        TierBtns(2) = frmEDresses.optTiers2
        TierBtns(3) = frmEDresses.optTiers3
        GoreBtns(1) = frmEDresses.optGores1
        GoreBtns(2) = frmEDresses.optGores2
        GodetStyleBtns(1) = frmEDresses.optGodetStyle1
        GodetStyleBtns(2) = frmEDresses.optGodetStyle2
        GodetStyleBtns(3) = frmEDresses.optGodetStyle3
        ' Torso-dart slots 0 to 4 and dart-style slots 0 to 2, front and back, are filled
        ' identically by this loader and the ethnic one.
        FTorsoDartBtns(0) = frmEDresses.optFTorsoDarts0
        FTorsoDartBtns(1) = frmEDresses.optFTorsoDarts1
        FTorsoDartBtns(2) = frmEDresses.optFTorsoDarts2
        FTorsoDartBtns(3) = frmEDresses.optFTorsoDarts3
        FTorsoDartBtns(4) = frmEDresses.optFTorsoDarts4
        BTorsoDartBtns(0) = frmEDresses.optBTorsoDarts0
        BTorsoDartBtns(1) = frmEDresses.optBTorsoDarts1
        BTorsoDartBtns(2) = frmEDresses.optBTorsoDarts2
        BTorsoDartBtns(3) = frmEDresses.optBTorsoDarts3
        BTorsoDartBtns(4) = frmEDresses.optBTorsoDarts4
        FDartStyleBtns(0) = frmEDresses.optFDartStyle0
        FDartStyleBtns(1) = frmEDresses.optFDartStyle1
        FDartStyleBtns(2) = frmEDresses.optFDartStyle2
        BDartStyleBtns(0) = frmEDresses.optBDartStyle0
        BDartStyleBtns(1) = frmEDresses.optBDartStyle1
        BDartStyleBtns(2) = frmEDresses.optBDartStyle2

        ' Closure slots here form a contiguous 0 to 8 plus 15. This overwrites the historic slots
        ' 0, 1, 3 and 15 but leaves 17 and 18 as they were.
        UClosureBtns(0) = frmEDresses.optClosure0
        UClosureBtns(1) = frmEDresses.optClosure1
        UClosureBtns(2) = frmEDresses.optClosure2
        UClosureBtns(3) = frmEDresses.optClosure3
        UClosureBtns(4) = frmEDresses.optClosure4
        UClosureBtns(5) = frmEDresses.optClosure5
        UClosureBtns(6) = frmEDresses.optClosure6
        UClosureBtns(7) = frmEDresses.optClosure7
        UClosureBtns(8) = frmEDresses.optClosure8
        UClosureBtns(15) = frmEDresses.optClosure15
        BClosureBtns(0) = frmEDresses.optBClosure0
        BClosureBtns(1) = frmEDresses.optBClosure1
        BClosureBtns(2) = frmEDresses.optBClosure2
        BClosureBtns(3) = frmEDresses.optBClosure3
        BClosureBtns(4) = frmEDresses.optBClosure4
        BClosureBtns(5) = frmEDresses.optBClosure5
        ' Back-closure slots 0 to 5 and 20 are set here. The historic loader's slot 16 is not
        ' touched.
        BClosureBtns(20) = frmEDresses.optBClosure20

        cmbYokeGathers = frmEDresses.cmbYokeGathers
        ' cmbTrainLength is bound here and by the skirt loader but not by the ethnic loader.
        cmbTrainLength = frmEDresses.cmbTrainLength
        HemSweepBtns(1) = frmEDresses.optHemSweep1
        HemSweepBtns(2) = frmEDresses.optHemSweep2
        HemSweepBtns(3) = frmEDresses.optHemSweep3
        WaistFitBtns(1) = frmEDresses.optWaistFit1
        WaistFitBtns(2) = frmEDresses.optWaistFit2
        WaistFitBtns(3) = frmEDresses.optWaistFit3
        ' BodiceStyleBtns slots 1 to 4 are filled only by this loader.
        BodiceStyleBtns(1) = frmEDresses.optBodiceStyle1
        BodiceStyleBtns(2) = frmEDresses.optBodiceStyle2
        BodiceStyleBtns(3) = frmEDresses.optBodiceStyle3
        BodiceStyleBtns(4) = frmEDresses.optBodiceStyle4

        ' Sleeve placket slots start at 0, while the sleeve godet slots that follow start at 1.
        ' Both arrays are shared with the ethnic loader.
        SleevePlacketBtns(0) = frmEDresses.optPlacket0
        SleevePlacketBtns(1) = frmEDresses.optPlacket1
        SleevePlacketBtns(2) = frmEDresses.optPlacket2
        SleevePlacketBtns(3) = frmEDresses.optPlacket3
        SleeveGodetBtns(1) = frmEDresses.optSleeveGodet1
        SleeveGodetBtns(2) = frmEDresses.optSleeveGodet2
        SleeveGodetBtns(3) = frmEDresses.optSleeveGodet3

        cmbCollarBandWidth = frmEDresses.cmbCollarBandWidth
        cmbCollarBandHeight = frmEDresses.cmbCollarBandHeight

        ' The three cap buttons, together with lblCapEase further down, are bound by this loader
        ' and the ethnic one only.
        cmdCapReset = frmEDresses.cmdCapReset
        cmdCapDown = frmEDresses.cmdCapDown
        cmdCapUp = frmEDresses.cmdCapUp

        ' Sleeve-seam slots 1 to 6 take the form's optUnderarmSeam buttons, so the shared array
        ' mixes two naming schemes across loaders.
        SleeveSeamBtns(1) = frmEDresses.optUnderarmSeam1
        SleeveSeamBtns(2) = frmEDresses.optUnderarmSeam2
        SleeveSeamBtns(3) = frmEDresses.optUnderarmSeam3
        SleeveSeamBtns(4) = frmEDresses.optUnderarmSeam4
        SleeveSeamBtns(5) = frmEDresses.optUnderarmSeam5
        SleeveSeamBtns(6) = frmEDresses.optUnderarmSeam6

        ' Sleeve hem-shape slots 1 to 8 and sleeve-length slots 1 to 4 are shared with the ethnic
        ' loader only.
        SleeveHemShapeBtns(1) = frmEDresses.optSleeveHemShape1
        SleeveHemShapeBtns(2) = frmEDresses.optSleeveHemShape2
        SleeveHemShapeBtns(3) = frmEDresses.optSleeveHemShape3
        SleeveHemShapeBtns(4) = frmEDresses.optSleeveHemShape4
        SleeveHemShapeBtns(5) = frmEDresses.optSleeveHemShape5
        SleeveHemShapeBtns(6) = frmEDresses.optSleeveHemShape6
        SleeveHemShapeBtns(7) = frmEDresses.optSleeveHemShape7
        SleeveHemShapeBtns(8) = frmEDresses.optSleeveHemShape8

        SleeveLengthBtns(1) = frmEDresses.optSlvLength1
        SleeveLengthBtns(2) = frmEDresses.optSlvLength2
        SleeveLengthBtns(3) = frmEDresses.optSlvLength3
        SleeveLengthBtns(4) = frmEDresses.optSlvLength4

        ' Pocket option slots 0 to 11 are filled by the dress, ethnic and skirt loaders alike. All
        ' three forms therefore carry optLPocket0 through optLPocket11.
        LPockets(0) = frmEDresses.optLPocket0
        LPockets(1) = frmEDresses.optLPocket1
        LPockets(2) = frmEDresses.optLPocket2
        LPockets(3) = frmEDresses.optLPocket3
        LPockets(4) = frmEDresses.optLPocket4
        LPockets(5) = frmEDresses.optLPocket5
        LPockets(6) = frmEDresses.optLPocket6
        LPockets(7) = frmEDresses.optLPocket7
        LPockets(8) = frmEDresses.optLPocket8
        LPockets(9) = frmEDresses.optLPocket9
        LPockets(10) = frmEDresses.optLPocket10
        LPockets(11) = frmEDresses.optLPocket11

        ' Hem slots 0 to 10 are set here, while the skirt loader sets only 0 to 9, so slot 10
        ' keeps this form's button after a later skirt load.
        HemBtns(0) = frmEDresses.optHem0
        HemBtns(1) = frmEDresses.optHem1
        HemBtns(2) = frmEDresses.optHem2
        HemBtns(3) = frmEDresses.optHem3
        HemBtns(4) = frmEDresses.optHem4
        HemBtns(5) = frmEDresses.optHem5
        HemBtns(6) = frmEDresses.optHem6
        HemBtns(7) = frmEDresses.optHem7
        HemBtns(8) = frmEDresses.optHem8
        HemBtns(9) = frmEDresses.optHem9
        HemBtns(10) = frmEDresses.optHem10

        ' The neck and armhole nudge controls and reset buttons are rebound here under the same
        ' names the historic loader uses.
        seBNeckUpDown = frmEDresses.seBNeckUpDown
        seBNeckLeftRight = frmEDresses.seBNeckLeftRight
        seFNeckUpDown = frmEDresses.seFNeckUpDown
        seFNeckLeftRight = frmEDresses.seFNeckLeftRight
        btnFNeckReset = frmEDresses.btnFNeckReset
        btnBNeckReset = frmEDresses.btnBNeckReset

        seBArmUpDown = frmEDresses.seBArmUpDown
        seBArmLeftRight = frmEDresses.seBArmLeftRight
        seFArmUpDown = frmEDresses.seFArmUpDown
        seFArmLeftRight = frmEDresses.seFArmLeftRight
        btnFArmReset = frmEDresses.btnFArmReset
        btnBArmReset = frmEDresses.btnBArmReset
        lblCapEase = frmEDresses.lblCapEase
        ' The front and back dart-position combos are shared with the ethnic and skirt loaders.
        cmbFDartPosition = frmEDresses.cmbFDartPosition
        cmbBDartPosition = frmEDresses.cmbBDartPosition

        ' Pocket combo slots run 1 to 8. No loader here ever fills index 0 of cmbPocket,
        ' cmbPocketWidth or cmbPocketHeight.
        cmbPocket(1) = frmEDresses.cmbPocket1
        cmbPocket(2) = frmEDresses.cmbPocket2
        cmbPocket(3) = frmEDresses.cmbPocket3
        cmbPocket(4) = frmEDresses.cmbPocket4
        cmbPocket(5) = frmEDresses.cmbPocket5
        cmbPocket(6) = frmEDresses.cmbPocket6
        cmbPocket(7) = frmEDresses.cmbPocket7
        cmbPocket(8) = frmEDresses.cmbPocket8

        ' Width and height are paired by pocket number: for n from 1 to 8, cmbPocketWidth(n) and
        ' cmbPocketHeight(n) come from the form controls ending in n.
        cmbPocketWidth(1) = frmEDresses.cmbPktWidth1
        cmbPocketHeight(1) = frmEDresses.cmbPktHeight1
        cmbPocketWidth(2) = frmEDresses.cmbPktWidth2
        cmbPocketHeight(2) = frmEDresses.cmbPktHeight2
        cmbPocketWidth(3) = frmEDresses.cmbPktWidth3
        cmbPocketHeight(3) = frmEDresses.cmbPktHeight3
        cmbPocketWidth(4) = frmEDresses.cmbPktWidth4
        cmbPocketHeight(4) = frmEDresses.cmbPktHeight4
        cmbPocketWidth(5) = frmEDresses.cmbPktWidth5
        cmbPocketHeight(5) = frmEDresses.cmbPktHeight5
        cmbPocketWidth(6) = frmEDresses.cmbPktWidth6
        cmbPocketHeight(6) = frmEDresses.cmbPktHeight6
        cmbPocketWidth(7) = frmEDresses.cmbPktWidth7
        cmbPocketHeight(7) = frmEDresses.cmbPktHeight7
        cmbPocketWidth(8) = frmEDresses.cmbPktWidth8
        cmbPocketHeight(8) = frmEDresses.cmbPktHeight8
    End Sub
    ''' <summary>
    ''' Points the shared names at frmEthnic's controls. It follows the dress loader almost line for
    ''' line. It adds chkSfBoxPleat, cmbSsDrop, cmbLowWaist, cmbSkirtLength and cmbCrotchEase, and
    ''' skips cmbLYokeDepth, cmbTrainLength and the trim, inset, panel, tier, yoke-style and
    ''' bodice-style arrays.
    ''' </summary>
    Friend Sub LoadEthnicControlArrays()

        lstMainStyles = frmEthnic.lstStyles
        lstSkirtStyles = frmEthnic.lstSkirtStyle
        lstFNeckStyles = frmEthnic.lstFNeckStyles
        lstBNeckStyles = frmEthnic.lstBNeckStyles
        lstFrontDarts = frmEthnic.lstFrontDarts
        lstBackDarts = frmEthnic.lstBackDarts
        lstCollarStyles = frmEthnic.lstCollarStyles
        lstSleeveStyles = frmEthnic.lstSleeveStyles
        lstSleeveCuffStyles = frmEthnic.lstCuffStyles
        lstSleeveTreatments = frmEthnic.lstSleeveTreatment
        'tool buttons
        tabAll = frmEthnic.tabAll
        tbHome = frmEthnic.tbHome
        tbCharts = frmEthnic.tbCharts
        tbDefaults = frmEthnic.tbDefaults
        tbSave = frmEthnic.tbSave
        tbPrint = frmEthnic.tbPrint
        tbGuideSheet = frmEthnic.tbGuideSheet
        tbSloper = frmEthnic.tbSloper
        tbHelp = frmEthnic.tbHelp
        tbZoomAll = frmEthnic.tbZoomAll
        tbZoomWin = frmEthnic.tbZoomWin
        tbFullScreen = frmEthnic.tbFullScreen
        tbEase = frmEthnic.tbEase
        ' As in the dress loader, tbDecimal gets a real button again after any historic load.
        tbDecimal = frmEthnic.tbDecimal

        'summary controls
        rtfSummary = frmEthnic.rtfSummary
        rtfDefaults = frmEthnic.rtfDefaults
        rtfDimensions = frmEthnic.rtfDimensions
        'Top Tabs
        CAD1 = frmEthnic.CAD1
        CAD2 = frmEthnic.CAD2
        CAD3 = frmEthnic.CAD3
        chkBeltFront = frmEthnic.chkBeltFront
        ' chkSfBoxPleat comes from the form's chkSFPleat control, here and in the skirt loader.
        chkSfBoxPleat = frmEthnic.chkSFPleat

        'combo boxes
        cmbBustCupAdj = frmEthnic.cmbBustCupAdj
        cmbFNeckDepth = frmEthnic.cmbFNeckDepth
        cmbBNeckDepth = frmEthnic.cmbBNeckDepth
        cmbNeckPoint = frmEthnic.cmbNeckPoint
        cmbNeckWidth = frmEthnic.cmbNeckWidth
        cmbNeckSplit = frmEthnic.cmbNeckSplit
        cmbButton = frmEthnic.cmbButton
        cmbZipperType = frmEthnic.cmbZipperType
        cmbStretch = frmEthnic.cmbStretch
        cmbStrapWidth = frmEthnic.cmbStrapWidth
        cmbSideDartPos = frmEthnic.cmbSideDartPos
        cmbShoulderDartPos = frmEthnic.cmbShoulderDartPos
        cmbBShoulderDartLen = frmEthnic.cmbBShoulderDartLen
        cmbFLDartLength = frmEthnic.cmbFLDartLength
        cmbBLDartLength = frmEthnic.cmbBLDartLength
        cmbFUDartLength = frmEthnic.cmbFUDartLength
        cmbBUDartLength = frmEthnic.cmbBUDartLength
        cmbBTorsoDartPosition = frmEthnic.cmbBTorsoDartPos

        cmbSideArmPoint = frmEthnic.cmbSideArmPoint
        cmbSideWaistPoint = frmEthnic.cmbSideWaistPoint
        cmbSideHipPoint = frmEthnic.cmbSideHipPoint

        cmbShoulderHeight = frmEthnic.cmbShoulderHeight
        cmbShoulderLength = frmEthnic.cmbShoulderLength
        cmbShoulderPoint = frmEthnic.cmbShoulderPoint
        cmbArmhole = frmEthnic.cmbArmhole
        cmbDartOverride = frmEthnic.cmbDartOverride
        cmbBodiceGathers = frmEthnic.cmbBodiceGathers
        cmbDartPtVert = frmEthnic.cmbDartPtVert
        cmbDartPtHorz = frmEthnic.cmbDartPtHorz
        cmbFYokeDepth = frmEthnic.cmbFYokeDepth
        cmbBYokeDepth = frmEthnic.cmbBYokeDepth
        cmbLength = frmEthnic.cmbLength
        cmbHipDepth = frmEthnic.cmbHipDepth
        cmbLPocketHeight = frmEthnic.cmbLPocketHeight
        cmbPktDepth = frmEthnic.cmbPktDepth
        cmbPktOpen = frmEthnic.cmbPktOpen
        cmbPktBag = frmEthnic.cmbPktBag

        cmbSleeveHemCir = frmEthnic.cmbSleeveHem
        cmbSleeveCuffWidth = frmEthnic.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmEthnic.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmEthnic.cmbSleeveCapHeight
        cmbSleeveLength = frmEthnic.cmbSleeveLength
        cmbSleeveHemWidth = frmEthnic.cmbSleeveHemWidth
        cmbSleeveGathers = frmEthnic.cmbSleeveGathers
        cmbSleeveFlare = frmEthnic.cmbSleeveFlare
        cmbSleeveElbowCir = frmEthnic.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmEthnic.cmbSleeveElbowDepth
        cmbSleevePleatWidth = frmEthnic.cmbSleevePleatWidth
        chkSleeveGusset = frmEthnic.chkSleeveGusset

        cmbCollar = frmEthnic.cmbCollar
        cmbCollarPoints = frmEthnic.cmbCollarPoints
        cmbCollarSpread = frmEthnic.cmbCollarSpread
        cmbCfExtension = frmEthnic.cmbCfExtension
        cmbCbExtension = frmEthnic.cmbCbExtension
        cmbFlare = frmEthnic.cmbFlare
        cmbFlareDepth = frmEthnic.cmbFlareDepth
        ' cmbSsDrop and cmbLowWaist are shared with the skirt loader only. cmbSkirtLength is
        ' shared with the historic loader only.
        cmbSsDrop = frmEthnic.cmbSsDrop
        cmbLowWaist = frmEthnic.cmbLowWaist
        cmbSkirtLength = frmEthnic.cmbSkirtLength
        cmbGodetHeight = frmEthnic.cmbGodetHeight
        cmbGodetWidth = frmEthnic.cmbGodetWidth
        cmbRuffleWidth = frmEthnic.cmbRuffleWidth
        cmbRuffleGathers = frmEthnic.cmbRuffleGathers
        cmbFHemDepth = frmEthnic.cmbFHemDepth
        cmbPleatWidth = frmEthnic.cmbPleatWidth
        cmbNumPleats = frmEthnic.cmbNumPleats
        cmbSkirtGathers = frmEthnic.cmbSkirtGathers
        cmbKickPleat = frmEthnic.cmbKickPleat
        cmbBlousing = frmEthnic.cmbBlousing
        cmbRaiseWaist = frmEthnic.cmbRaiseWaist
        cmbBeltWidth = frmEthnic.cmbBeltWidth
        cmbChestEase = frmEthnic.cmbChestEase
        cmbWaistEase = frmEthnic.cmbWaistEase
        cmbHipEase = frmEthnic.cmbHipEase
        ' Unlike the dress loader, this one refreshes cmbCrotchEase.
        cmbCrotchEase = frmEthnic.cmbCrotchEase
        cmbSeams = frmEthnic.cmbSeams
        cmbFacings = frmEthnic.cmbFacings
        cmbHemWidth = frmEthnic.cmbHem
        cmbWaistband = frmEthnic.cmbWaistband
        cmbKneeDepth = frmEthnic.cmbKneeDepth
        cmbHemCir = frmEthnic.cmbHemCir
        cmbPantLength = frmEthnic.cmbPantLength
        'option button arrays
        WaistBtns(15) = frmEthnic.optWaist15

        ' Waist slots 15, 3, 12 and 9 are written in no particular order. Each assignment touches
        ' its own slot, so reordering them changes nothing.
        WaistBtns(3) = frmEthnic.optWaist3
        WaistBtns(12) = frmEthnic.optWaist12
        WaistBtns(9) = frmEthnic.optWaist9

        ' Waist-shape, body-length and sheath-length arrays are filled with the same slots as in
        ' the dress loader.
        FWaistShapeBtns(1) = frmEthnic.optFWaistStyle1
        FWaistShapeBtns(2) = frmEthnic.optFWaistStyle2
        FWaistShapeBtns(3) = frmEthnic.optFWaistStyle3
        BWaistShapeBtns(1) = frmEthnic.optBWaistStyle1
        BWaistShapeBtns(2) = frmEthnic.optBWaistStyle2
        BWaistShapeBtns(3) = frmEthnic.optBWaistStyle3

        ULengthBtns(0) = frmEthnic.optBodLength0
        ULengthBtns(1) = frmEthnic.optBodLength1
        ULengthBtns(2) = frmEthnic.optBodLength2
        ULengthBtns(3) = frmEthnic.optBodLength3
        ULengthBtns(4) = frmEthnic.optBodLength4

        SheathLengthBtns(1) = frmEthnic.optSheathLength1
        SheathLengthBtns(2) = frmEthnic.optSheathLength2
        SheathLengthBtns(3) = frmEthnic.optSheathLength3
        SheathLengthBtns(4) = frmEthnic.optSheathLength4
        SheathLengthBtns(5) = frmEthnic.optSheathLength5
        SheathLengthBtns(6) = frmEthnic.optSheathLength6
        SkirtFlounceBtns(1) = frmEthnic.optFlounce1
        SkirtFlounceBtns(2) = frmEthnic.optFlounce2
        SkirtFlounceBtns(3) = frmEthnic.optFlounce3
        SkirtFlounceBtns(4) = frmEthnic.optFlounce4
        SkirtFlounceBtns(5) = frmEthnic.optFlounce5
        ' GoreBtns and GodetStyleBtns use the same slots, 1 to 2 and 1 to 3, in the dress, ethnic
        ' and skirt loaders.
        GoreBtns(1) = frmEthnic.optGores1
        GoreBtns(2) = frmEthnic.optGores2
        GodetStyleBtns(1) = frmEthnic.optGodetStyle1
        GodetStyleBtns(2) = frmEthnic.optGodetStyle2
        GodetStyleBtns(3) = frmEthnic.optGodetStyle3
        FTorsoDartBtns(0) = frmEthnic.optFTorsoDarts0
        FTorsoDartBtns(1) = frmEthnic.optFTorsoDarts1
        FTorsoDartBtns(2) = frmEthnic.optFTorsoDarts2
        FTorsoDartBtns(3) = frmEthnic.optFTorsoDarts3
        FTorsoDartBtns(4) = frmEthnic.optFTorsoDarts4
        BTorsoDartBtns(0) = frmEthnic.optBTorsoDarts0
        BTorsoDartBtns(1) = frmEthnic.optBTorsoDarts1
        BTorsoDartBtns(2) = frmEthnic.optBTorsoDarts2
        BTorsoDartBtns(3) = frmEthnic.optBTorsoDarts3
        BTorsoDartBtns(4) = frmEthnic.optBTorsoDarts4
        FDartStyleBtns(0) = frmEthnic.optFDartStyle0
        FDartStyleBtns(1) = frmEthnic.optFDartStyle1
        FDartStyleBtns(2) = frmEthnic.optFDartStyle2
        BDartStyleBtns(0) = frmEthnic.optBDartStyle0
        BDartStyleBtns(1) = frmEthnic.optBDartStyle1
        BDartStyleBtns(2) = frmEthnic.optBDartStyle2

        ' Closure slots 0 to 8 and 15 match the dress loader exactly.
        UClosureBtns(0) = frmEthnic.optClosure0
        UClosureBtns(1) = frmEthnic.optClosure1
        UClosureBtns(2) = frmEthnic.optClosure2
        UClosureBtns(3) = frmEthnic.optClosure3
        UClosureBtns(4) = frmEthnic.optClosure4
        UClosureBtns(5) = frmEthnic.optClosure5
        UClosureBtns(6) = frmEthnic.optClosure6
        UClosureBtns(7) = frmEthnic.optClosure7
        UClosureBtns(8) = frmEthnic.optClosure8
        UClosureBtns(15) = frmEthnic.optClosure15
        BClosureBtns(0) = frmEthnic.optBClosure0
        BClosureBtns(1) = frmEthnic.optBClosure1
        BClosureBtns(2) = frmEthnic.optBClosure2
        BClosureBtns(3) = frmEthnic.optBClosure3
        BClosureBtns(4) = frmEthnic.optBClosure4
        ' Back closure stops at slot 5 here. Slot 20 keeps the button a dress or historic load put
        ' there.
        BClosureBtns(5) = frmEthnic.optBClosure5

        ' cmbYokeGathers is shared with the dress loader. This form supplies no cmbTrainLength, so
        ' that name is left unchanged.
        cmbYokeGathers = frmEthnic.cmbYokeGathers
        HemSweepBtns(1) = frmEthnic.optHemSweep1
        HemSweepBtns(2) = frmEthnic.optHemSweep2
        HemSweepBtns(3) = frmEthnic.optHemSweep3
        WaistFitBtns(1) = frmEthnic.optWaistFit1
        WaistFitBtns(2) = frmEthnic.optWaistFit2
        WaistFitBtns(3) = frmEthnic.optWaistFit3
        SleevePlacketBtns(0) = frmEthnic.optPlacket0
        SleevePlacketBtns(1) = frmEthnic.optPlacket1
        SleevePlacketBtns(2) = frmEthnic.optPlacket2
        SleevePlacketBtns(3) = frmEthnic.optPlacket3
        SleeveGodetBtns(1) = frmEthnic.optSleeveGodet1
        SleeveGodetBtns(2) = frmEthnic.optSleeveGodet2
        SleeveGodetBtns(3) = frmEthnic.optSleeveGodet3

        cmbCollarBandWidth = frmEthnic.cmbCollarBandWidth
        cmbCollarBandHeight = frmEthnic.cmbCollarBandHeight

        cmdCapReset = frmEthnic.cmdCapReset
        cmdCapDown = frmEthnic.cmdCapDown
        cmdCapUp = frmEthnic.cmdCapUp

        ' Sleeve-seam slots 1 to 6 are filled from optUnderarmSeam buttons, as in the dress
        ' loader, leaving the historic slots 7 to 9 untouched.
        SleeveSeamBtns(1) = frmEthnic.optUnderarmSeam1
        SleeveSeamBtns(2) = frmEthnic.optUnderarmSeam2
        SleeveSeamBtns(3) = frmEthnic.optUnderarmSeam3
        SleeveSeamBtns(4) = frmEthnic.optUnderarmSeam4
        SleeveSeamBtns(5) = frmEthnic.optUnderarmSeam5
        SleeveSeamBtns(6) = frmEthnic.optUnderarmSeam6

        SleeveHemShapeBtns(1) = frmEthnic.optSleeveHemShape1
        SleeveHemShapeBtns(2) = frmEthnic.optSleeveHemShape2
        SleeveHemShapeBtns(3) = frmEthnic.optSleeveHemShape3
        SleeveHemShapeBtns(4) = frmEthnic.optSleeveHemShape4
        SleeveHemShapeBtns(5) = frmEthnic.optSleeveHemShape5
        SleeveHemShapeBtns(6) = frmEthnic.optSleeveHemShape6
        SleeveHemShapeBtns(7) = frmEthnic.optSleeveHemShape7
        SleeveHemShapeBtns(8) = frmEthnic.optSleeveHemShape8

        SleeveLengthBtns(1) = frmEthnic.optSlvLength1
        SleeveLengthBtns(2) = frmEthnic.optSlvLength2
        SleeveLengthBtns(3) = frmEthnic.optSlvLength3
        SleeveLengthBtns(4) = frmEthnic.optSlvLength4

        ' The pocket, hem and pocket-combo arrays below use the same slot ranges as the dress
        ' loader, so after either load they are fully refreshed for slots 0 to 11, 0 to 10 and 1
        ' to 8.
        LPockets(0) = frmEthnic.optLPocket0
        LPockets(1) = frmEthnic.optLPocket1
        LPockets(2) = frmEthnic.optLPocket2
        LPockets(3) = frmEthnic.optLPocket3
        LPockets(4) = frmEthnic.optLPocket4
        LPockets(5) = frmEthnic.optLPocket5
        LPockets(6) = frmEthnic.optLPocket6
        LPockets(7) = frmEthnic.optLPocket7
        LPockets(8) = frmEthnic.optLPocket8
        LPockets(9) = frmEthnic.optLPocket9
        LPockets(10) = frmEthnic.optLPocket10
        LPockets(11) = frmEthnic.optLPocket11

        HemBtns(0) = frmEthnic.optHem0
        HemBtns(1) = frmEthnic.optHem1
        HemBtns(2) = frmEthnic.optHem2
        HemBtns(3) = frmEthnic.optHem3
        HemBtns(4) = frmEthnic.optHem4
        HemBtns(5) = frmEthnic.optHem5
        HemBtns(6) = frmEthnic.optHem6
        HemBtns(7) = frmEthnic.optHem7
        HemBtns(8) = frmEthnic.optHem8
        HemBtns(9) = frmEthnic.optHem9
        HemBtns(10) = frmEthnic.optHem10

        seBNeckUpDown = frmEthnic.seBNeckUpDown
        seBNeckLeftRight = frmEthnic.seBNeckLeftRight
        seFNeckUpDown = frmEthnic.seFNeckUpDown
        seFNeckLeftRight = frmEthnic.seFNeckLeftRight
        btnFNeckReset = frmEthnic.btnFNeckReset
        btnBNeckReset = frmEthnic.btnBNeckReset

        seBArmUpDown = frmEthnic.seBArmUpDown
        seBArmLeftRight = frmEthnic.seBArmLeftRight
        seFArmUpDown = frmEthnic.seFArmUpDown
        seFArmLeftRight = frmEthnic.seFArmLeftRight
        btnFArmReset = frmEthnic.btnFArmReset
        btnBArmReset = frmEthnic.btnBArmReset
        lblCapEase = frmEthnic.lblCapEase
        cmbFDartPosition = frmEthnic.cmbFDartPosition
        cmbBDartPosition = frmEthnic.cmbBDartPosition

        cmbPocket(1) = frmEthnic.cmbPocket1
        cmbPocket(2) = frmEthnic.cmbPocket2
        cmbPocket(3) = frmEthnic.cmbPocket3
        cmbPocket(4) = frmEthnic.cmbPocket4
        cmbPocket(5) = frmEthnic.cmbPocket5
        cmbPocket(6) = frmEthnic.cmbPocket6
        cmbPocket(7) = frmEthnic.cmbPocket7
        cmbPocket(8) = frmEthnic.cmbPocket8

        cmbPocketWidth(1) = frmEthnic.cmbPktWidth1
        cmbPocketHeight(1) = frmEthnic.cmbPktHeight1
        cmbPocketWidth(2) = frmEthnic.cmbPktWidth2
        cmbPocketHeight(2) = frmEthnic.cmbPktHeight2
        cmbPocketWidth(3) = frmEthnic.cmbPktWidth3
        cmbPocketHeight(3) = frmEthnic.cmbPktHeight3
        cmbPocketWidth(4) = frmEthnic.cmbPktWidth4
        cmbPocketHeight(4) = frmEthnic.cmbPktHeight4
        cmbPocketWidth(5) = frmEthnic.cmbPktWidth5
        cmbPocketHeight(5) = frmEthnic.cmbPktHeight5
        cmbPocketWidth(6) = frmEthnic.cmbPktWidth6
        cmbPocketHeight(6) = frmEthnic.cmbPktHeight6
        cmbPocketWidth(7) = frmEthnic.cmbPktWidth7
        cmbPocketHeight(7) = frmEthnic.cmbPktHeight7
        cmbPocketWidth(8) = frmEthnic.cmbPktWidth8
        cmbPocketHeight(8) = frmEthnic.cmbPktHeight8
    End Sub

    ''' <summary>
    ''' Points the shared names at frmESkirts's controls. It binds no bodice, sleeve, collar or neck
    ''' controls. It puts the form's optClosure buttons into LClosureBtns, not UClosureBtns, so the
    ''' upper-body names and arrays keep whatever an earlier loader set.
    ''' </summary>
    Friend Sub LoadESkirtControlArrays()
        ' Only the main style list is bound here. The skirt, neck, dart, collar and sleeve lists
        ' are left unchanged.
        lstMainStyles = frmESkirts.lstStyles
        'tool buttons
        tabAll = frmESkirts.tabAll
        tbHome = frmESkirts.tbHome
        tbCharts = frmESkirts.tbCharts
        tbDefaults = frmESkirts.tbDefaults
        tbSave = frmESkirts.tbSave
        tbPrint = frmESkirts.tbPrint
        tbGuideSheet = frmESkirts.tbGuideSheet
        tbSloper = frmESkirts.tbSloper
        tbHelp = frmESkirts.tbHelp
        tbZoomAll = frmESkirts.tbZoomAll
        tbZoomWin = frmESkirts.tbZoomWin
        tbFullScreen = frmESkirts.tbFullScreen
        tbEase = frmESkirts.tbEase
        ' tbDecimal is rebound to this form's button, undoing the Nothing set by a historic load.
        tbDecimal = frmESkirts.tbDecimal

        'summary controls
        rtfSummary = frmESkirts.rtfSummary
        rtfDefaults = frmESkirts.rtfDefaults
        rtfDimensions = frmESkirts.rtfDimensions
        'Top Tabs
        CAD1 = frmESkirts.CAD1
        CAD2 = frmESkirts.CAD2
        CAD3 = frmESkirts.CAD3

        'combo boxes
        cmbButton = frmESkirts.cmbButton
        cmbZipperType = frmESkirts.cmbZipperType

        ' Only the lower dart lengths are bound here. cmbFUDartLength and cmbBUDartLength keep
        ' their earlier targets.
        cmbFLDartLength = frmESkirts.cmbFLDartLength
        cmbBLDartLength = frmESkirts.cmbBLDartLength
        cmbLength = frmESkirts.cmbLength
        cmbHipDepth = frmESkirts.cmbHipDepth
        cmbLowWaist = frmESkirts.cmbLowWaist

        cmbLPocketHeight = frmESkirts.cmbLPocketHeight
        cmbPktDepth = frmESkirts.cmbPktDepth
        cmbPktOpen = frmESkirts.cmbPktOpen
        cmbPktBag = frmESkirts.cmbPktBag

        cmbCfExtension = frmESkirts.cmbCfExtension
        cmbCbExtension = frmESkirts.cmbCbExtension
        cmbFlare = frmESkirts.cmbFlare
        cmbFlareDepth = frmESkirts.cmbFlareDepth
        ' cmbTrainLength is the combo form of train length, the same name the dress loader sets.
        cmbTrainLength = frmESkirts.cmbTrainLength
        cmbGodetHeight = frmESkirts.cmbGodetHeight
        cmbGodetWidth = frmESkirts.cmbGodetWidth
        cmbRuffleWidth = frmESkirts.cmbRuffleWidth
        cmbRuffleGathers = frmESkirts.cmbRuffleGathers
        cmbFHemDepth = frmESkirts.cmbFHemDepth

        cmbPleatWidth = frmESkirts.cmbPleatWidth
        cmbNumPleats = frmESkirts.cmbNumPleats
        cmbPleatWidth = frmESkirts.cmbPleatWidth

        cmbSkirtGathers = frmESkirts.cmbSkirtGathers
        cmbLYokeDepth = frmESkirts.cmbLYokeDepth
        cmbWaistband = frmESkirts.cmbWaistband

        cmbStretch = frmESkirts.cmbStretch

        cmbFDartPosition = frmESkirts.cmbFDartPosition
        cmbBDartPosition = frmESkirts.cmbBDartPosition
        ' cmbSsMove, cmbCfDrop and cmbCbDrop are bound by no other loader.
        cmbSsMove = frmESkirts.cmbSsMove
        cmbCfDrop = frmESkirts.cmbCfDrop
        cmbCbDrop = frmESkirts.cmbCbDrop
        cmbSsDrop = frmESkirts.cmbSsDrop
        cmbKickPleat = frmESkirts.cmbKickPleat

        ' The belt-loop, box-pleat and kick-pleat check boxes are bound only here, except
        ' chkSfBoxPleat, which the ethnic loader also sets.
        chkBeltLoops = frmESkirts.chkBeltLoops
        chkCfBoxPleat = frmESkirts.chkCfBoxPleat
        chkCbBoxPleat = frmESkirts.chkCbBoxPleat
        chkFKickPleat = frmESkirts.chkFKickPleat
        chkBKickPleat = frmESkirts.chkBKickPleat
        chkSfBoxPleat = frmESkirts.chkSFPleat
        cmbChestEase = frmESkirts.cmbChestEase
        cmbWaistEase = frmESkirts.cmbWaistEase
        cmbHipEase = frmESkirts.cmbHipEase
        cmbSeams = frmESkirts.cmbSeams
        cmbFacings = frmESkirts.cmbFacings
        cmbHemWidth = frmESkirts.cmbHem

        'option button arrays
        WaistBtns(1) = frmESkirts.optWaist1
        ' Waist slots 1 to 11 are filled here. These overlap the dress loader's slot 3 and the
        ' ethnic loader's 3 and 9, but slots 12 and 15 keep their earlier buttons.
        WaistBtns(2) = frmESkirts.optWaist2
        WaistBtns(3) = frmESkirts.optWaist3
        WaistBtns(4) = frmESkirts.optWaist4
        WaistBtns(5) = frmESkirts.optWaist5
        WaistBtns(6) = frmESkirts.optWaist6
        WaistBtns(7) = frmESkirts.optWaist7
        WaistBtns(8) = frmESkirts.optWaist8
        WaistBtns(9) = frmESkirts.optWaist9
        WaistBtns(10) = frmESkirts.optWaist10
        WaistBtns(11) = frmESkirts.optWaist11

        SkirtFlounceBtns(1) = frmESkirts.optFlounce1
        SkirtFlounceBtns(2) = frmESkirts.optFlounce2
        SkirtFlounceBtns(3) = frmESkirts.optFlounce3
        SkirtFlounceBtns(4) = frmESkirts.optFlounce4
        SkirtFlounceBtns(5) = frmESkirts.optFlounce5

        PanelBtns(1) = frmESkirts.optPanelStyle1
        PanelBtns(2) = frmESkirts.optPanelStyle2
        PanelBtns(3) = frmESkirts.optPanelStyle3
        ' Inset slots 1 and 2 take optInsetPleats buttons here. Slot 3, set only by the dress
        ' loader, is left as it was.
        InsetBtns(1) = frmESkirts.optInsetPleats1
        InsetBtns(2) = frmESkirts.optInsetPleats2

        TierBtns(1) = frmESkirts.optTiers1
        TierBtns(2) = frmESkirts.optTiers2
        TierBtns(3) = frmESkirts.optTiers3

        GoreBtns(1) = frmESkirts.optGores1
        GoreBtns(2) = frmESkirts.optGores2

        ' WrapShapeBtns and SkirtLengthBtns are filled only by this loader.
        WrapShapeBtns(1) = frmESkirts.optWrapShape1
        WrapShapeBtns(2) = frmESkirts.optWrapShape2
        WrapShapeBtns(3) = frmESkirts.optWrapShape3
        WrapShapeBtns(4) = frmESkirts.optWrapShape4
        WrapShapeBtns(5) = frmESkirts.optWrapShape5
        WrapShapeBtns(6) = frmESkirts.optWrapShape6

        SkirtLengthBtns(1) = frmESkirts.optSkirtLength1
        SkirtLengthBtns(2) = frmESkirts.optSkirtLength2
        SkirtLengthBtns(3) = frmESkirts.optSkirtLength3
        SkirtLengthBtns(4) = frmESkirts.optSkirtLength4
        SkirtLengthBtns(5) = frmESkirts.optSkirtLength5

        LClosureBtns(0) = frmESkirts.optClosure0
        ' LClosureBtns takes slots 0 to 10 and 21 to 23, so it must accept index 23. No other
        ' loader writes to it.
        LClosureBtns(1) = frmESkirts.optClosure1
        LClosureBtns(2) = frmESkirts.optClosure2
        LClosureBtns(3) = frmESkirts.optClosure3
        LClosureBtns(4) = frmESkirts.optClosure4
        LClosureBtns(5) = frmESkirts.optClosure5
        LClosureBtns(6) = frmESkirts.optClosure6
        LClosureBtns(7) = frmESkirts.optClosure7
        LClosureBtns(8) = frmESkirts.optClosure8
        LClosureBtns(9) = frmESkirts.optClosure9
        LClosureBtns(10) = frmESkirts.optClosure10
        LClosureBtns(21) = frmESkirts.optClosure21
        LClosureBtns(22) = frmESkirts.optClosure22
        LClosureBtns(23) = frmESkirts.optClosure23
        ' The seven skirt-yoke slots, 1 to 7, are filled only by this loader.
        SkirtYokeBtns(1) = frmESkirts.optSkirtYoke1 ' Waist-In Yoke'
        SkirtYokeBtns(2) = frmESkirts.optSkirtYoke2 ' Yoked from Waist'
        SkirtYokeBtns(3) = frmESkirts.optSkirtYoke3 ' Hipline Yoke'
        SkirtYokeBtns(4) = frmESkirts.optSkirtYoke4 ' 6" Below Hipline'
        SkirtYokeBtns(5) = frmESkirts.optSkirtYoke5 ' 2" Below Hip'
        SkirtYokeBtns(6) = frmESkirts.optSkirtYoke6 ' 4" Below Hip'
        SkirtYokeBtns(7) = frmESkirts.optSkirtYoke7 ' 6" Below Hip'
        ' Hem-sweep slots 1 to 3 match the dress and ethnic loaders.
        HemSweepBtns(1) = frmESkirts.optHemSweep1
        HemSweepBtns(2) = frmESkirts.optHemSweep2
        HemSweepBtns(3) = frmESkirts.optHemSweep3

        LPockets(0) = frmESkirts.optLPocket0 ' Regular Rectangular'
        LPockets(1) = frmESkirts.optLPocket1 ' Regular Curved Hem'
        LPockets(2) = frmESkirts.optLPocket2 ' Shorter Rectangular'
        LPockets(3) = frmESkirts.optLPocket3 ' Shorter Curved Hem'
        LPockets(4) = frmESkirts.optLPocket4 ' Narrower Rectangular'
        LPockets(5) = frmESkirts.optLPocket5 ' Narrower Curved Hem'
        LPockets(6) = frmESkirts.optLPocket6 ' Angled Rectangular'
        LPockets(7) = frmESkirts.optLPocket7 ' Diagonal High Rectangular'
        LPockets(8) = frmESkirts.optLPocket8 ' Diagonal'
        LPockets(9) = frmESkirts.optLPocket9 ' Arrow'
        LPockets(10) = frmESkirts.optLPocket10 ' Slant Angled'
        LPockets(11) = frmESkirts.optLPocket11 ' Shape 2'
        ' FWaistDartBtns and BWaistDartBtns, slots 1 to 3, are set by no other loader.
        FWaistDartBtns(1) = frmESkirts.optFWaistDarts1
        FWaistDartBtns(2) = frmESkirts.optFWaistDarts2
        FWaistDartBtns(3) = frmESkirts.optFWaistDarts3
        BWaistDartBtns(1) = frmESkirts.optBWaistDarts1
        BWaistDartBtns(2) = frmESkirts.optBWaistDarts2
        BWaistDartBtns(3) = frmESkirts.optBWaistDarts3

        ' Hem slots stop at 9 here, so slot 10 keeps whatever button the dress or ethnic loader
        ' put there.
        HemBtns(0) = frmESkirts.optHem0
        HemBtns(1) = frmESkirts.optHem1
        HemBtns(2) = frmESkirts.optHem2
        HemBtns(3) = frmESkirts.optHem3
        HemBtns(4) = frmESkirts.optHem4
        HemBtns(5) = frmESkirts.optHem5
        HemBtns(6) = frmESkirts.optHem6
        HemBtns(7) = frmESkirts.optHem7
        HemBtns(8) = frmESkirts.optHem8
        HemBtns(9) = frmESkirts.optHem9

        ' HemShapeBtns, slots 1 to 10, is filled only here.
        HemShapeBtns(1) = frmESkirts.optHemShape1
        HemShapeBtns(2) = frmESkirts.optHemShape2
        HemShapeBtns(3) = frmESkirts.optHemShape3
        HemShapeBtns(4) = frmESkirts.optHemShape4
        HemShapeBtns(5) = frmESkirts.optHemShape5
        HemShapeBtns(6) = frmESkirts.optHemShape6
        HemShapeBtns(7) = frmESkirts.optHemShape7
        HemShapeBtns(8) = frmESkirts.optHemShape8
        HemShapeBtns(9) = frmESkirts.optHemShape9
        HemShapeBtns(10) = frmESkirts.optHemShape10

        GodetStyleBtns(1) = frmESkirts.optGodetStyle1
        GodetStyleBtns(2) = frmESkirts.optGodetStyle2
        GodetStyleBtns(3) = frmESkirts.optGodetStyle3

        ' Train style starts at slot 0 while train waist and train hem start at 1. All three
        ' arrays are filled only by this loader.
        TrainStyleBtns(0) = frmESkirts.optTrain0
        TrainStyleBtns(1) = frmESkirts.optTrain1 ' Honeycomb Train'
        TrainStyleBtns(2) = frmESkirts.optTrain2 ' Fishtail Train'
        TrainWaistBtns(1) = frmESkirts.optTrainWaist1
        TrainWaistBtns(2) = frmESkirts.optTrainWaist2 ' Waist at Front Only'
        TrainWaistBtns(3) = frmESkirts.optTrainWaist3 ' Waist at Front & Back(W)'

        TrainHemBtns(1) = frmESkirts.optTrainHem1
        TrainHemBtns(2) = frmESkirts.optTrainHem2 ' Wide Hem'
        TrainHemBtns(3) = frmESkirts.optTrainHem3 ' Narrow Hem(M)'
        ' Pocket combos 1 to 8 are bound exactly as in the dress and ethnic loaders, leaving index
        ' 0 unused.
        cmbPocket(1) = frmESkirts.cmbPocket1
        cmbPocket(2) = frmESkirts.cmbPocket2
        cmbPocket(3) = frmESkirts.cmbPocket3
        cmbPocket(4) = frmESkirts.cmbPocket4
        cmbPocket(5) = frmESkirts.cmbPocket5
        cmbPocket(6) = frmESkirts.cmbPocket6
        cmbPocket(7) = frmESkirts.cmbPocket7
        cmbPocket(8) = frmESkirts.cmbPocket8

        ' The width and height combos are paired by pocket number from 1 to 8, as in the other two
        ' pocket-capable loaders.
        cmbPocketWidth(1) = frmESkirts.cmbPktWidth1
        cmbPocketHeight(1) = frmESkirts.cmbPktHeight1
        cmbPocketWidth(2) = frmESkirts.cmbPktWidth2
        cmbPocketHeight(2) = frmESkirts.cmbPktHeight2
        cmbPocketWidth(3) = frmESkirts.cmbPktWidth3
        cmbPocketHeight(3) = frmESkirts.cmbPktHeight3
        cmbPocketWidth(4) = frmESkirts.cmbPktWidth4
        cmbPocketHeight(4) = frmESkirts.cmbPktHeight4
        cmbPocketWidth(5) = frmESkirts.cmbPktWidth5
        cmbPocketHeight(5) = frmESkirts.cmbPktHeight5
        cmbPocketWidth(6) = frmESkirts.cmbPktWidth6
        cmbPocketHeight(6) = frmESkirts.cmbPktHeight6
        cmbPocketWidth(7) = frmESkirts.cmbPktWidth7
        cmbPocketHeight(7) = frmESkirts.cmbPktHeight7
        cmbPocketWidth(8) = frmESkirts.cmbPktWidth8
        cmbPocketHeight(8) = frmESkirts.cmbPktHeight8
    End Sub

End Module
