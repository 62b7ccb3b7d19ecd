' Binds program-wide control variables to the controls of one screen at a time, so that shared
' code can read and set options through one set of names whatever screen is open. Each loader
' copies control references from a single form: the defaults, sloper, shirt, jacket, jumpsuit,
' pants or accessories form. A variable that several loaders assign is simply overwritten, so it
' names the control on the form whose loader ran last. A loader must run before code uses those
' variables for its form. An array slot that a loader does not assign keeps whatever an earlier
' loader put there, so partly filled groups can mix controls from two forms.
Option Explicit On

''' <summary>
''' Every loader here is Friend, takes no arguments and returns nothing, so any code in the same
''' assembly can call it. Its whole effect is on the shared variables. Controls are reference types,
''' so each assignment stores a reference to the live control, not a copy of its state. Reading a
''' variable later therefore sees whatever the user has since changed on that form, and the
''' reference stays in place until another loader assigns the same name.
''' </summary>
Module modCYVERAControlArrays

    ''' <summary>
    ''' Points the shared variables at the defaults form. The sleeve length, pant length, crotch cut
    ''' and torso, waist and back dart option groups go into D-prefixed arrays, and the length and
    ''' hem combos into D-prefixed variables. The garment loaders never assign these D-prefixed
    ''' names, so the garment forms' own option arrays stay as they were. The plain-named combos,
    ''' such as cmbSeams, cmbChestEase or cmbArmhole, are shared with the garment loaders, so after
    ''' this call they refer to frmDefaults until a garment loader runs again.
    ''' </summary>
    Friend Sub LoadDefaultsControlArrays()
        ' rtfNotes, ctrlPrintLink and ctrlPrintSys are assigned only by this loader. rtfDefaults
        ' is also assigned by the sloper, shirt, jacket, jumpsuit and pants loaders, so it names
        ' this form's box only until one of those runs.
        rtfNotes = frmDefaults.rtfNotes
        rtfDefaults = frmDefaults.rtfDefaults
        ctrlPrintLink = frmDefaults.PrintableComponentLink1
        ctrlPrintSys = frmDefaults.PrintingSystem1

        ' Some shared names differ from the control names they take. cmbHemWidth is filled from a
        ' control named cmbHem, here and on every garment form that has one. cmbFlare is filled
        ' from cmbPantFlare on this form only. Searching for the variable name will not find the
        ' control, or the other way round.
        cmbSeams = frmDefaults.cmbSeams
        cmbHemWidth = frmDefaults.cmbHem
        cmbFacings = frmDefaults.cmbFacings
        cmbCfExtension = frmDefaults.cmbCfExtension
        cmbCbExtension = frmDefaults.cmbCbExtension
        cmbKneeDepth = frmDefaults.cmbKneeDepth
        cmbKneeWidth = frmDefaults.cmbKneeWidth
        cmbWaistband = frmDefaults.cmbWaistband
        cmbFlare = frmDefaults.cmbPantFlare

        ' cmbSleeveHemCir and cmbSleeveHemWidth both take frmDefaults.cmbSleeveHemWidth here.
        ' cmbSleeveHemCir is assigned again further down from cmbShellSleeveHemCir, and because
        ' that line runs later, it is the one that decides which control the variable names when
        ' this sub returns.
        cmbSleeveHemCir = frmDefaults.cmbSleeveHemWidth
        cmbSleeveCuffWidth = frmDefaults.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmDefaults.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmDefaults.cmbSleeveCapHeight
        cmbSleeveHemWidth = frmDefaults.cmbSleeveHemWidth
        ' On this form the elbow circumference combo is named cmbSleeveElbowCirc. The shirt,
        ' jacket and jumpsuit loaders fill the same variable from controls named
        ' cmbSleeveElbowCir.
        cmbSleeveElbowCir = frmDefaults.cmbSleeveElbowCirc
        cmbSleeveElbowDepth = frmDefaults.cmbSleeveElbowDepth

        cmbCollar = frmDefaults.cmbCollar
        cmbPktBag = frmDefaults.cmbPktBag
        cmbPktDepth = frmDefaults.cmbPktDepth
        cmbPktOpen = frmDefaults.cmbPktOpen

        ' Option arrays are filled by slot number, and slot n holds the button whose name ends in
        ' n. Code that indexes by option number therefore reaches the matching button. Both the
        ' sleeve and pant length groups start at slot 1, so this loader never assigns slot 0 of
        ' either array.
        DSleeveLengthBtns(1) = frmDefaults.optSlvLength1
        DSleeveLengthBtns(2) = frmDefaults.optSlvLength2
        DSleeveLengthBtns(3) = frmDefaults.optSlvLength3
        DSleeveLengthBtns(4) = frmDefaults.optSlvLength4

        DPantLengthBtns(1) = frmDefaults.optPantLength1
        DPantLengthBtns(2) = frmDefaults.optPantLength2
        DPantLengthBtns(3) = frmDefaults.optPantLength3
        DPantLengthBtns(4) = frmDefaults.optPantLength4
        DPantLengthBtns(5) = frmDefaults.optPantLength5

        ' DCrotchCutBtns has the same layout as CrotchCutBtns on the jumpsuit and pants forms,
        ' slots 1 to 3, but it is a separate array. Binding the defaults form therefore leaves the
        ' garment forms' cut buttons in CrotchCutBtns in place.
        DCrotchCutBtns(1) = frmDefaults.optPantCut1
        DCrotchCutBtns(2) = frmDefaults.optPantCut2
        DCrotchCutBtns(3) = frmDefaults.optPantCut3

        ' Each sleeve length choice gets a length combo here and a hem combo in the next block,
        ' paired by name: short, three-quarter, elbow and wrist. The three-quarter pair comes from
        ' controls named cmbSleeveThree and cmbSleeveThreeHem, so the variable names and control
        ' names do not line up word for word.
        DcmbSleeveShortLen = frmDefaults.cmbSleeveShort
        DcmbSleeveThreeQtrLen = frmDefaults.cmbSleeveThree
        DcmbSleeveElbowLen = frmDefaults.cmbSleeveElbowLen
        DcmbSleeveWristLen = frmDefaults.cmbSleeveWrist

        DcmbSleeveShortHem = frmDefaults.cmbSleeveShortHem
        DcmbSleeveThreeQtrHem = frmDefaults.cmbSleeveThreeHem
        DcmbSleeveElbowHem = frmDefaults.cmbSleeveElbowHem
        DcmbSleeveWristHem = frmDefaults.cmbSleeveWristHem

        ' Pant lengths follow the same pairing as the sleeves. Shorts, Bermuda, knee, capri and
        ' ankle each get a length combo here and a hem combo in the next block, which makes five
        ' pairs against the five slots of DPantLengthBtns.
        DcmbPantShortsLen = frmDefaults.cmbPantShorts
        DcmbPantBermudaLen = frmDefaults.cmbPantBermuda
        DcmbPantKneeLen = frmDefaults.cmbPantKnee
        DcmbPantCapriLen = frmDefaults.cmbPantCapri
        DcmbPantAnkleLen = frmDefaults.cmbPantAnkle

        DcmbPantShortsHem = frmDefaults.cmbPantShortsHem
        DcmbPantBermudaHem = frmDefaults.cmbPantBermudaHem
        DcmbPantKneeHem = frmDefaults.cmbPantKneeHem
        DcmbPantCapriHem = frmDefaults.cmbPantCapriHem
        DcmbPantAnkleHem = frmDefaults.cmbPantAnkleHem

        ' The shirt length combos are 010's own (frmDefaults.CYVERA.vb).
        DcmbShirtShortLen = frmDefaults.cmbShirtShort
        DcmbShirtThighLen = frmDefaults.cmbShirtThigh
        DcmbShirtKneeLen = frmDefaults.cmbShirtKnee
        DcmbShirtCalfLen = frmDefaults.cmbShirtCalf
        DcmbShirtAnkleLen = frmDefaults.cmbShirtAnkle
        DcmbShirtFloorLen = frmDefaults.cmbShirtFloor

        ' The four ease combos use names the garment loaders also assign, so they follow whichever
        ' form was loaded last. chkZeroEase is assigned only here, so it keeps naming the defaults
        ' form's check box whichever garment form is loaded afterwards.
        cmbChestEase = frmDefaults.cmbChestEase
        cmbWaistEase = frmDefaults.cmbWaistEase
        cmbHipEase = frmDefaults.cmbHipEase
        cmbCrotchEase = frmDefaults.cmbCrotchEase
        chkZeroEase = frmDefaults.chkZeroEase

        ' The sloper, shirt, jacket and jumpsuit loaders also assign these five neck combos under
        ' the same names. The pants and accessories loaders leave them alone, so after either of
        ' those runs the neck variables still point at whichever earlier form last set them.
        cmbFNeckDepth = frmDefaults.cmbFNeckDepth
        cmbBNeckDepth = frmDefaults.cmbBNeckDepth
        cmbNeckPoint = frmDefaults.cmbNeckPoint
        cmbNeckWidth = frmDefaults.cmbNeckWidth
        cmbNeckSplit = frmDefaults.cmbNeckSplit

        cmbSideArmPoint = frmDefaults.cmbSideArmPoint
        cmbArmhole = frmDefaults.cmbArmhole
        cmbTummyAdj = frmDefaults.cmbTummyAdj
        cmbShoulderHeight = frmDefaults.cmbShoulderHeight
        cmbShoulderLength = frmDefaults.cmbShoulderLength
        cmbShoulderPoint = frmDefaults.cmbShoulderPoint

        ' After these two lines, cmbSleeveLength and cmbShellSleeveLength both name
        ' frmDefaults.cmbShellSleeveLength, and cmbSleeveHemCir and cmbShellSleeveHemCir both name
        ' cmbShellSleeveHemCir. On this form the garment-style name and the shell name therefore
        ' reach one and the same control.
        cmbSleeveLength = frmDefaults.cmbShellSleeveLength
        cmbSleeveHemCir = frmDefaults.cmbShellSleeveHemCir

        ' The four dart length combos and cmbDartWidth have the same names that the sloper, shirt,
        ' jacket and jumpsuit loaders assign. The pants loader assigns only the two lower lengths,
        ' cmbFLDartLength and cmbBLDartLength, and not cmbDartWidth.
        cmbFLDartLength = frmDefaults.cmbFLDartLength
        cmbBLDartLength = frmDefaults.cmbBLDartLength
        cmbFUDartLength = frmDefaults.cmbFUDartLength
        cmbBUDartLength = frmDefaults.cmbBUDartLength
        cmbBShoulderDartLen = frmDefaults.cmbBShoulderDartLen
        cmbDartWidth = frmDefaults.cmbDartWidth

        ' This loader binds both pairs of dart position combos, and so does the sloper loader. The
        ' shirt, jacket and jumpsuit loaders bind only the torso pair. The pants loader binds only
        ' the plain front and back pair, so after it runs the torso pair still names an earlier
        ' form's combos.
        cmbFTorsoDartPosition = frmDefaults.cmbFTorsoDartPosition
        cmbBTorsoDartPosition = frmDefaults.cmbBTorsoDartPosition
        cmbFDartPosition = frmDefaults.cmbFDartPosition
        cmbBDartPosition = frmDefaults.cmbBDartPosition

        ' The sloper and pants loaders also bind all seven of these side-seam, hem, drop and
        ' crotch combos. The jumpsuit loader binds only cmbPantHemMove and the two crotch
        ' extension combos. After a jumpsuit load, cmbSsMove and the three drop combos keep their
        ' earlier targets.
        cmbSsMove = frmDefaults.cmbSsMove
        cmbPantHemMove = frmDefaults.cmbPantHemMove
        cmbCfDrop = frmDefaults.cmbCfDrop
        cmbCbDrop = frmDefaults.cmbCbDrop
        cmbSsDrop = frmDefaults.cmbSsDrop
        cmbFCrotchExt = frmDefaults.cmbFCrotchExt
        cmbBCrotchExt = frmDefaults.cmbBCrotchExt

        cmbLowWaist = frmDefaults.cmbLowWaist
        cmbHipDepth = frmDefaults.cmbHipDepth
        cmbHipShape = frmDefaults.cmbHipShape

        ' These shell combos exist only on this form, and no garment loader assigns them. They
        ' keep naming the defaults form's controls from the first call onward.
        cmbShellSleeveLength = frmDefaults.cmbShellSleeveLength
        cmbShellSleeveHemCir = frmDefaults.cmbShellSleeveHemCir
        cmbShellKneeDepth = frmDefaults.cmbShellKneeDepth
        cmbShellKneeWidth = frmDefaults.cmbShellKneeWidth
        cmbShellPantLength = frmDefaults.cmbShellPantLength
        cmbShellPantHemCir = frmDefaults.cmbShellPantHemCir
        cmbShellLength = frmDefaults.cmbShellLength

        ' Both torso dart groups use slots 0 to 2. This matches the FTorsoDartBtns and
        ' BTorsoDartBtns arrays that the shirt, jacket and jumpsuit loaders fill, but these are
        ' separate D-prefixed arrays.
        DFTorsoDartBtns(0) = frmDefaults.optFTorsoDarts0
        DFTorsoDartBtns(1) = frmDefaults.optFTorsoDarts1
        DFTorsoDartBtns(2) = frmDefaults.optFTorsoDarts2

        DBTorsoDartBtns(0) = frmDefaults.optBTorsoDarts0
        DBTorsoDartBtns(1) = frmDefaults.optBTorsoDarts1
        DBTorsoDartBtns(2) = frmDefaults.optBTorsoDarts2

        ' The front waist dart group fills slots 0 to 3, while the back group below starts at slot
        ' 1. This loader therefore never sets DBWaistDartBtns(0), which holds whatever that slot
        ' held before the call.
        DFWaistDartBtns(0) = frmDefaults.optFWaistDarts0
        DFWaistDartBtns(1) = frmDefaults.optFWaistDarts1
        DFWaistDartBtns(2) = frmDefaults.optFWaistDarts2
        DFWaistDartBtns(3) = frmDefaults.optFWaistDarts3

        DBWaistDartBtns(1) = frmDefaults.optBWaistDarts1
        DBWaistDartBtns(2) = frmDefaults.optBWaistDarts2
        DBWaistDartBtns(3) = frmDefaults.optBWaistDarts3

        ' DBDartBtns has five slots, 0 to 4. That is the same count the sloper loader gives
        ' UBDartBtns, while the shirt, jacket and jumpsuit loaders fill UBDartBtns up to slot 9.
        DBDartBtns(0) = frmDefaults.optBDarts0
        DBDartBtns(1) = frmDefaults.optBDarts1
        DBDartBtns(2) = frmDefaults.optBDarts2
        DBDartBtns(3) = frmDefaults.optBDarts3
        DBDartBtns(4) = frmDefaults.optBDarts4

        ' The sloper and pants loaders also assign chkWildCut, so it names the check box of
        ' whichever of those three forms was loaded last.
        chkWildCut = frmDefaults.chkWildCut


        ' This loader binds only the arm and pant adjustment controls, with no reset buttons and
        ' no neck controls. btnFArmReset, btnFPantReset, their back counterparts and the neck
        ' variables keep referring to the last garment form that set them.
        seBArmUpDown = frmDefaults.seBArmUpDown
        seBArmLeftRight = frmDefaults.seBArmLeftRight
        seFArmUpDown = frmDefaults.seFArmUpDown
        seFArmLeftRight = frmDefaults.seFArmLeftRight
        seBPantUpDown = frmDefaults.seBPantUpDown
        seBPantLeftRight = frmDefaults.seBPantLeftRight
        seFPantUpDown = frmDefaults.seFPantUpDown
        seFPantLeftRight = frmDefaults.seFPantLeftRight
    End Sub

    ''' <summary>
    ''' Points the shared variables at the sloper form: the toolbar, the three CAD controls, the
    ''' three text boxes, the fitting and dart combos, and the neck, arm and pant adjustment
    ''' controls with their reset buttons. Of the style lists, it binds only lstMainStyles. It
    ''' assigns no sleeve, collar, pocket or closure variables, so those still name an earlier
    ''' form's controls after this call.
    ''' </summary>
    Friend Sub LoadSloperControlArrays()
        ' Every loader except the defaults one assigns lstMainStyles and chkSort, so each call
        ' replaces the previous form's list and sort box.
        lstMainStyles = frmSlopers.lstMainStyles
        chkSort = frmSlopers.chkSort

        'menu bar items from the listbox object
        tbHome = frmSlopers.tbHome
        ' Every loader except the defaults one binds the same thirteen toolbar variables in the
        ' same order. Toolbar handling written against these names therefore acts on whichever
        ' form was loaded last.
        tbCharts = frmSlopers.tbCharts
        tbDefaults = frmSlopers.tbDefaults
        tbSave = frmSlopers.tbSave
        tbPrint = frmSlopers.tbPrint
        tbGuideSheet = frmSlopers.tbGuideSheet
        tbSloper = frmSlopers.tbSloper
        tbHelp = frmSlopers.tbHelp
        tbZoomAll = frmSlopers.tbZoomAll
        tbZoomWin = frmSlopers.tbZoomWin
        tbFullScreen = frmSlopers.tbFullScreen
        tbEase = frmSlopers.tbEase
        tbDecimal = frmSlopers.tbDecimal

        ' CAD1, CAD2 and CAD3 are rebound by every loader except the defaults one, and that loader
        ' leaves them as they were.
        CAD1 = frmSlopers.CAD1
        CAD2 = frmSlopers.CAD2
        CAD3 = frmSlopers.CAD3

        ' Every loader except the defaults one assigns rtfSummary. The accessories loader also
        ' skips rtfDimensions and rtfDefaults, so after it runs those two still point at the
        ' previous form's boxes.
        rtfSummary = frmSlopers.rtfSummary
        rtfDimensions = frmSlopers.rtfDimensions
        rtfDefaults = frmSlopers.rtfDefaults

        cmbFNeckDepth = frmSlopers.cmbFNeckDepth
        cmbBNeckDepth = frmSlopers.cmbBNeckDepth
        cmbNeckPoint = frmSlopers.cmbNeckPoint
        cmbNeckWidth = frmSlopers.cmbNeckWidth
        cmbNeckSplit = frmSlopers.cmbNeckSplit

        ' The sloper and jumpsuit forms bind all four ease combos. The shirt and jacket loaders
        ' skip cmbCrotchEase, and the pants loader skips cmbChestEase. The skipped variable stays
        ' on the last form that set it.
        cmbChestEase = frmSlopers.cmbChestEase
        cmbWaistEase = frmSlopers.cmbWaistEase
        cmbHipEase = frmSlopers.cmbHipEase
        cmbCrotchEase = frmSlopers.cmbCrotchEase

        chkWildCut = frmSlopers.chkWildCut
        cmbSeams = frmSlopers.cmbSeams
        ' The defaults loader does not assign cmbStretch. Only the sloper, shirt, jacket, jumpsuit
        ' and pants loaders set it.
        cmbStretch = frmSlopers.cmbStretch

        cmbCfExtension = frmSlopers.cmbCfExtension

        cmbTummyAdj = frmSlopers.cmbTummyAdj

        cmbFDartPosition = frmSlopers.cmbFDartPosition
        cmbBDartPosition = frmSlopers.cmbBDartPosition
        cmbSsMove = frmSlopers.cmbSsMove
        cmbPantHemMove = frmSlopers.cmbPantHemMove
        cmbCfDrop = frmSlopers.cmbCfDrop
        cmbCbDrop = frmSlopers.cmbCbDrop
        cmbSsDrop = frmSlopers.cmbSsDrop
        cmbFCrotchExt = frmSlopers.cmbFCrotchExt
        cmbBCrotchExt = frmSlopers.cmbBCrotchExt

        cmbLowWaist = frmSlopers.cmbLowWaist

        cmbHipShape = frmSlopers.cmbHipShape
        cmbDartWidth = frmSlopers.cmbDartWidth
        ' The jumpsuit and pants loaders also assign cmbCrotchWidth. The defaults loader never
        ' touches it.
        cmbCrotchWidth = frmSlopers.cmbCrotchWidth
        cmbHipDepth = frmSlopers.cmbHipDepth

        cmbBShoulderDartLen = frmSlopers.cmbBShoulderDartLen
        cmbArmhole = frmSlopers.cmbArmhole
        cmbSideArmPoint = frmSlopers.cmbSideArmPoint
        cmbShoulderHeight = frmSlopers.cmbShoulderHeight
        cmbShoulderLength = frmSlopers.cmbShoulderLength
        cmbShoulderPoint = frmSlopers.cmbShoulderPoint


        cmbFTorsoDartPosition = frmSlopers.cmbFTorsoDartPosition
        cmbBTorsoDartPosition = frmSlopers.cmbBTorsoDartPosition
        ' This loader fills only slots 0 to 4 of UBDartBtns, while the shirt, jacket and jumpsuit
        ' loaders fill slots 0 to 9. After a sloper load, slots 5 to 9 still name buttons on
        ' whichever of those forms was loaded before, if any was.
        UBDartBtns(0) = frmSlopers.optBDarts0
        UBDartBtns(1) = frmSlopers.optBDarts1
        UBDartBtns(2) = frmSlopers.optBDarts2
        UBDartBtns(3) = frmSlopers.optBDarts3
        UBDartBtns(4) = frmSlopers.optBDarts4
        cmbFUDartLength = frmSlopers.cmbFUDartLength
        cmbFLDartLength = frmSlopers.cmbFLDartLength
        cmbBUDartLength = frmSlopers.cmbBUDartLength
        cmbBLDartLength = frmSlopers.cmbBLDartLength

        ' Here FWaistDartBtns gets slots 0 to 3 and BWaistDartBtns gets slots 1 to 3. The jumpsuit
        ' loader fills both arrays only from slot 1, and the pants loader fills both from slot 0.
        ' As a result, which form slot 0 points at depends on the order in which the loaders ran.
        FWaistDartBtns(0) = frmSlopers.optFWaistDarts0
        FWaistDartBtns(1) = frmSlopers.optFWaistDarts1
        FWaistDartBtns(2) = frmSlopers.optFWaistDarts2
        FWaistDartBtns(3) = frmSlopers.optFWaistDarts3

        BWaistDartBtns(1) = frmSlopers.optBWaistDarts1
        BWaistDartBtns(2) = frmSlopers.optBWaistDarts2
        BWaistDartBtns(3) = frmSlopers.optBWaistDarts3

        ' The sloper and jumpsuit loaders are the two that bind all three adjustment groups, neck,
        ' arm and pant, each with a front and a back reset button.
        seBNeckUpDown = frmSlopers.seBNeckUpDown
        seBNeckLeftRight = frmSlopers.seBNeckLeftRight
        seFNeckUpDown = frmSlopers.seFNeckUpDown
        seFNeckLeftRight = frmSlopers.seFNeckLeftRight
        btnFNeckReset = frmSlopers.btnFNeckReset
        btnBNeckReset = frmSlopers.btnBNeckReset

        seBArmUpDown = frmSlopers.seBArmUpDown
        seBArmLeftRight = frmSlopers.seBArmLeftRight
        seFArmUpDown = frmSlopers.seFArmUpDown
        seFArmLeftRight = frmSlopers.seFArmLeftRight
        btnFArmReset = frmSlopers.btnFArmReset
        btnBArmReset = frmSlopers.btnBArmReset

        seBPantUpDown = frmSlopers.seBPantUpDown
        seBPantLeftRight = frmSlopers.seBPantLeftRight
        seFPantUpDown = frmSlopers.seFPantUpDown
        seFPantLeftRight = frmSlopers.seFPantLeftRight
        btnFPantReset = frmSlopers.btnFPantReset
        btnBPantReset = frmSlopers.btnBPantReset
    End Sub
    ''' <summary>
    ''' Points the shared variables at the shirt form. It binds the five style lists, the toolbar,
    ''' the CAD controls, the text boxes, the upper-body fitting combos, and the sleeve, collar,
    ''' lapel, yoke, closure, dart, hem and pocket groups, plus the neck and arm adjustment
    ''' controls. It assigns no pant variables, so pant lengths, crotch cuts and pant adjustment
    ''' controls keep what an earlier loader gave them. The jacket loader follows nearly the same
    ''' sequence and adds peplum, lining, belt and back-style groups.
    ''' </summary>
    Friend Sub LoadShirtControlArrays()
        lstMainStyles = frmShirts.lstMainStyles
        ' On the shirt, jacket and jumpsuit forms, lstSleeveCuffStyles is filled from a control
        ' named lstSleeveCuffs.
        lstFNeckStyles = frmShirts.lstFNeckStyles
        lstSleeveStyles = frmShirts.lstSleeveStyles
        lstSleeveCuffStyles = frmShirts.lstSleeveCuffs
        lstCollarStyles = frmShirts.lstCollarStyles
        chkSort = frmShirts.chkSort

        'menu bar items from the listbox object
        tbHome = frmShirts.tbHome
        tbCharts = frmShirts.tbCharts
        tbDefaults = frmShirts.tbDefaults
        tbSave = frmShirts.tbSave
        tbPrint = frmShirts.tbPrint
        tbGuideSheet = frmShirts.tbGuideSheet
        tbSloper = frmShirts.tbSloper
        tbHelp = frmShirts.tbHelp
        tbZoomAll = frmShirts.tbZoomAll
        tbZoomWin = frmShirts.tbZoomWin
        tbFullScreen = frmShirts.tbFullScreen
        tbEase = frmShirts.tbEase
        tbDecimal = frmShirts.tbDecimal

        CAD1 = frmShirts.CAD1
        CAD2 = frmShirts.CAD2
        CAD3 = frmShirts.CAD3

        rtfSummary = frmShirts.rtfSummary
        rtfDimensions = frmShirts.rtfDimensions
        rtfDefaults = frmShirts.rtfDefaults

        chkBKickPleat = frmShirts.chkBKickPleat
        ' cmbRuffleWidth takes the shirt form's own cmbRuffleWidth here and on the jacket form.
        ' The jumpsuit and pants loaders fill it from controls named cmbFlounceWidth.
        cmbRuffleWidth = frmShirts.cmbRuffleWidth
        cmbPleatWidth = frmShirts.cmbPleatWidth
        cmbFHemDepth = frmShirts.cmbFHemDepth
        cmbFNeckDepth = frmShirts.cmbFNeckDepth
        cmbBNeckDepth = frmShirts.cmbBNeckDepth
        cmbNeckPoint = frmShirts.cmbNeckPoint
        cmbNeckWidth = frmShirts.cmbNeckWidth
        cmbNeckSplit = frmShirts.cmbNeckSplit

        cmbCasingWidth = frmShirts.cmbCasingWidth

        cmbFTorsoDartPosition = frmShirts.cmbFTorsoDartPosition
        cmbBTorsoDartPosition = frmShirts.cmbBTorsoDartPosition
        cmbButton = frmShirts.cmbButton
        cmbZipperType = frmShirts.cmbZipperType

        ' Only the shirt, jacket and jumpsuit loaders assign cmbShoulderDartPos. The sloper and
        ' defaults loaders bind cmbBShoulderDartLen without it, leaving the position combo on an
        ' earlier form.
        cmbShoulderDartPos = frmShirts.cmbShoulderDartPos
        cmbBShoulderDartLen = frmShirts.cmbBShoulderDartLen
        cmbFLDartLength = frmShirts.cmbFLDartLength
        cmbBLDartLength = frmShirts.cmbBLDartLength
        cmbFUDartLength = frmShirts.cmbFUDartLength
        cmbBUDartLength = frmShirts.cmbBUDartLength

        cmbSideArmPoint = frmShirts.cmbSideArmPoint
        cmbTummyAdj = frmShirts.cmbTummyAdj
        cmbShoulderLength = frmShirts.cmbShoulderLength
        cmbShoulderPoint = frmShirts.cmbShoulderPoint
        cmbShoulderHeight = frmShirts.cmbShoulderHeight
        cmbArmhole = frmShirts.cmbArmhole
        cmbDartWidth = frmShirts.cmbDartWidth
        cmbFYokeDepth = frmShirts.cmbFYokeDepth
        cmbBYokeDepth = frmShirts.cmbBYokeDepth
        ' The shirt, jacket, jumpsuit and pants loaders assign cmbLength. The accessories loader
        ' uses cmbALength for its own length combo, so loading that form leaves cmbLength where it
        ' was.
        cmbLength = frmShirts.cmbLength
        cmbStretch = frmShirts.cmbStretch
        cmbLPocketHeight = frmShirts.cmbLPocketHeight
        cmbPktDepth = frmShirts.cmbPktDepth
        cmbPktOpen = frmShirts.cmbPktOpen
        cmbPktBag = frmShirts.cmbPktBag

        cmbSleeveHemCir = frmShirts.cmbSleeveHemCir
        cmbSleeveCuffWidth = frmShirts.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmShirts.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmShirts.cmbSleeveCapHeight
        cmbSleeveLength = frmShirts.cmbSleeveLength
        cmbSleeveHemWidth = frmShirts.cmbSleeveHemWidth
        cmbSleeveFlare = frmShirts.cmbSleeveFlare
        cmbSleeveElbowCir = frmShirts.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmShirts.cmbSleeveElbowDepth
        cmbSleevePleatWidth = frmShirts.cmbSleevePleatWidth

        ' The shirt, jacket and jumpsuit loaders bind these twelve collar and lapel combos in the
        ' same order. The defaults loader sets only cmbCollar, so after it runs the other eleven
        ' still name the last garment form's controls.
        cmbCollar = frmShirts.cmbCollar
        cmbCollarBandWidth = frmShirts.cmbCollarBandWidth
        cmbCollarBandHeight = frmShirts.cmbCollarBandHeight
        cmbCollarPoints = frmShirts.cmbCollarPoints
        cmbCollarSpread = frmShirts.cmbCollarSpread
        cmbNotchWidth = frmShirts.cmbNotchWidth
        cmbNotchDepth = frmShirts.cmbNotchDepth
        cmbNotchPoint = frmShirts.cmbNotchPoint
        cmbLapelAngle = frmShirts.cmbLapelAngle
        cmbLapelWidth = frmShirts.cmbLapelWidth
        cmbPeakDepth = frmShirts.cmbPeakDepth
        cmbNotchAngle = frmShirts.cmbNotchAngle

        cmbCfExtension = frmShirts.cmbCfExtension
        cmbCbExtension = frmShirts.cmbCbExtension
        ' The shirt, jacket and jumpsuit loaders bind both box pleat check boxes. Only the jacket
        ' loader adds chkSfBoxPleat, which it takes from a control named chkSFPleat.
        chkCfBoxPleat = frmShirts.chkCfBoxPleat
        chkCbBoxPleat = frmShirts.chkCbBoxPleat
        cmbFlare = frmShirts.cmbFlare

        cmbChestEase = frmShirts.cmbChestEase
        cmbWaistEase = frmShirts.cmbWaistEase
        cmbHipEase = frmShirts.cmbHipEase
        cmbSeams = frmShirts.cmbSeams
        cmbFacings = frmShirts.cmbFacings
        cmbHemWidth = frmShirts.cmbHem
        ' Only the shirt and jacket loaders assign chkCasing, although the jumpsuit loader still
        ' binds cmbCasingWidth.
        chkCasing = frmShirts.chkCasing

        ' BNeckBtns uses slots 1 to 5 on the shirt, jacket and jumpsuit forms alike, so all five
        ' slots are replaced whenever any of these three loaders runs.
        BNeckBtns(1) = frmShirts.optBNeck1
        BNeckBtns(2) = frmShirts.optBNeck2
        BNeckBtns(3) = frmShirts.optBNeck3
        BNeckBtns(4) = frmShirts.optBNeck4
        BNeckBtns(5) = frmShirts.optBNeck5

        ' UClosureBtns is filled at slots 0 to 5 and at slot 14, following the button names, so
        ' slots 6 to 13 are skipped. The jacket loader also sets slot 7. After a shirt load that
        ' slot still points to the jacket form's button, because nothing here replaces it.
        UClosureBtns(0) = frmShirts.optClosure0
        UClosureBtns(1) = frmShirts.optClosure1
        UClosureBtns(2) = frmShirts.optClosure2
        UClosureBtns(3) = frmShirts.optClosure3
        UClosureBtns(4) = frmShirts.optClosure4
        UClosureBtns(5) = frmShirts.optClosure5
        UClosureBtns(14) = frmShirts.optClosure14

        ' BClosureBtns uses slots 0 to 4 on each of the three upper-body forms.
        BClosureBtns(0) = frmShirts.optBClosure0
        BClosureBtns(1) = frmShirts.optBClosure1
        BClosureBtns(2) = frmShirts.optBClosure2
        BClosureBtns(3) = frmShirts.optBClosure3
        BClosureBtns(4) = frmShirts.optBClosure4

        ' UFDartBtns takes slots 0 to 4 and UBDartBtns slots 0 to 9. The sloper loader fills only
        ' the lower five slots of UBDartBtns.
        UFDartBtns(0) = frmShirts.optFDarts0
        UFDartBtns(1) = frmShirts.optFDarts1
        UFDartBtns(2) = frmShirts.optFDarts2
        UFDartBtns(3) = frmShirts.optFDarts3
        UFDartBtns(4) = frmShirts.optFDarts4

        UBDartBtns(0) = frmShirts.optBDarts0
        UBDartBtns(1) = frmShirts.optBDarts1
        UBDartBtns(2) = frmShirts.optBDarts2
        UBDartBtns(3) = frmShirts.optBDarts3
        UBDartBtns(4) = frmShirts.optBDarts4
        UBDartBtns(5) = frmShirts.optBDarts5
        UBDartBtns(6) = frmShirts.optBDarts6
        UBDartBtns(7) = frmShirts.optBDarts7
        UBDartBtns(8) = frmShirts.optBDarts8
        UBDartBtns(9) = frmShirts.optBDarts9


        ' The shirt, jacket and jumpsuit loaders bind the yoke check boxes and both yoke option
        ' groups, styles 1 to 4 and seams 1 to 5, identically.
        chkFYoke = frmShirts.chkFYoke
        chkBYoke = frmShirts.chkBYoke
        YokeStyleBtns(1) = frmShirts.optYokeStyle1
        YokeStyleBtns(2) = frmShirts.optYokeStyle2
        YokeStyleBtns(3) = frmShirts.optYokeStyle3
        YokeStyleBtns(4) = frmShirts.optYokeStyle4
        YokeSeamBtns(1) = frmShirts.optYokeSeam1
        YokeSeamBtns(2) = frmShirts.optYokeSeam2
        YokeSeamBtns(3) = frmShirts.optYokeSeam3
        YokeSeamBtns(4) = frmShirts.optYokeSeam4
        YokeSeamBtns(5) = frmShirts.optYokeSeam5

        ' Only the shirt and jacket loaders bind HemSweepBtns. After a jumpsuit load, both slots
        ' still name whichever of these two forms was loaded before.
        HemSweepBtns(1) = frmShirts.optHemSweep1
        HemSweepBtns(2) = frmShirts.optHemSweep2

        ' The collar option groups use slots from 1: two collar lines, three shawl notch types,
        ' two notch types and four roll types. The jacket and jumpsuit loaders fill the same
        ' slots.
        chkCollarBand = frmShirts.chkCollarBand
        CollarStyleBtns(1) = frmShirts.optCollarLine1
        CollarStyleBtns(2) = frmShirts.optCollarLine2
        CollarShawlNotchBtns(1) = frmShirts.optShawlNotchType1
        CollarShawlNotchBtns(2) = frmShirts.optShawlNotchType2
        CollarShawlNotchBtns(3) = frmShirts.optShawlNotchType3
        CollarNotchBtns(1) = frmShirts.optNotchType1
        CollarNotchBtns(2) = frmShirts.optNotchType2
        CollarRollBtns(1) = frmShirts.optRollType1
        CollarRollBtns(2) = frmShirts.optRollType2
        CollarRollBtns(3) = frmShirts.optRollType3
        CollarRollBtns(4) = frmShirts.optRollType4

        ' This loader binds LapelShapeBtns before LapelBtns, and the jacket loader does the
        ' reverse. Each line sets a different slot of a different array, so the order makes no
        ' difference.
        LapelShapeBtns(1) = frmShirts.optLapelShape1
        LapelShapeBtns(2) = frmShirts.optLapelShape2
        LapelBtns(1) = frmShirts.optLapel1
        LapelBtns(2) = frmShirts.optLapel2
        LapelBtns(3) = frmShirts.optLapel3

        SleeveSeamBtns(1) = frmShirts.optUnderarmSeam1
        SleeveSeamBtns(2) = frmShirts.optUnderarmSeam2
        SleeveSeamBtns(3) = frmShirts.optUnderarmSeam3
        SleeveSeamBtns(4) = frmShirts.optUnderarmSeam4

        SleeveHemShapeBtns(1) = frmShirts.optSleeveHemShape1
        SleeveHemShapeBtns(2) = frmShirts.optSleeveHemShape2
        SleeveHemShapeBtns(3) = frmShirts.optSleeveHemShape3
        SleeveHemShapeBtns(4) = frmShirts.optSleeveHemShape4

        ' SleeveLengthBtns is the garment-form counterpart of the defaults form's
        ' DSleeveLengthBtns. Both use slots 1 to 4 but are separate arrays.
        SleeveLengthBtns(1) = frmShirts.optSlvLength1
        SleeveLengthBtns(2) = frmShirts.optSlvLength2
        SleeveLengthBtns(3) = frmShirts.optSlvLength3
        SleeveLengthBtns(4) = frmShirts.optSlvLength4

        ' Only the shirt, jacket and jumpsuit loaders bind the three cap buttons and lblCapEase.
        cmdCapReset = frmShirts.cmdCapReset
        cmdCapDown = frmShirts.cmdCapDown
        cmdCapUp = frmShirts.cmdCapUp

        SleevePlacketBtns(0) = frmShirts.optPlacket0
        SleevePlacketBtns(1) = frmShirts.optPlacket1
        SleevePlacketBtns(2) = frmShirts.optPlacket2

        ' chkDetachableSleeve takes a control named chkDetachable on each form that has one.
        chkSleeveGusset = frmShirts.chkSleeveGusset
        chkDetachableSleeve = frmShirts.chkDetachable

        chkShoulderPlacket = frmShirts.chkShoulderPlacket

        ' LPockets uses eleven slots, 0 to 10, on every form that binds it: shirt, jacket,
        ' jumpsuit and pants.
        LPockets(0) = frmShirts.optLPocket0
        LPockets(1) = frmShirts.optLPocket1
        LPockets(2) = frmShirts.optLPocket2
        LPockets(3) = frmShirts.optLPocket3
        LPockets(4) = frmShirts.optLPocket4
        LPockets(5) = frmShirts.optLPocket5
        LPockets(6) = frmShirts.optLPocket6
        LPockets(7) = frmShirts.optLPocket7
        LPockets(8) = frmShirts.optLPocket8
        LPockets(9) = frmShirts.optLPocket9
        LPockets(10) = frmShirts.optLPocket10

        FTorsoDartBtns(0) = frmShirts.optFTorsoDarts0
        FTorsoDartBtns(1) = frmShirts.optFTorsoDarts1
        FTorsoDartBtns(2) = frmShirts.optFTorsoDarts2

        BTorsoDartBtns(0) = frmShirts.optBTorsoDarts0
        BTorsoDartBtns(1) = frmShirts.optBTorsoDarts1
        BTorsoDartBtns(2) = frmShirts.optBTorsoDarts2

        ' The shirt, jacket, jumpsuit and pants loaders all fill WaistFitBtns at slots 1 to 3.
        WaistFitBtns(1) = frmShirts.optWaistFit1
        WaistFitBtns(2) = frmShirts.optWaistFit2
        WaistFitBtns(3) = frmShirts.optWaistFit3

        ' HemShapeBtns gets slots 1 to 5 here and on the jacket form, while the jumpsuit loader
        ' fills 1 to 7. If a jumpsuit load came earlier, slots 6 and 7 still name jumpsuit buttons
        ' after this call.
        HemShapeBtns(1) = frmShirts.optHemShape1
        HemShapeBtns(2) = frmShirts.optHemShape2
        HemShapeBtns(3) = frmShirts.optHemShape3
        HemShapeBtns(4) = frmShirts.optHemShape4
        HemShapeBtns(5) = frmShirts.optHemShape5
        ' The shirt and jacket forms put their optHem buttons in HemBtns. The jumpsuit and pants
        ' loaders put buttons with the same names in PantHemBtns, so the two arrays never share a
        ' form.
        HemBtns(0) = frmShirts.optHem0
        HemBtns(1) = frmShirts.optHem1
        HemBtns(2) = frmShirts.optHem2
        HemBtns(3) = frmShirts.optHem3
        HemBtns(4) = frmShirts.optHem4
        HemBtns(5) = frmShirts.optHem5

        lblCapEase = frmShirts.lblCapEase

        ' The pocket combos use slots 1 to 8 on the shirt, jacket, jumpsuit and pants forms. The
        ' accessories loader sets only slots 1 and 5.
        cmbPocket(1) = frmShirts.cmbPocket1
        cmbPocket(2) = frmShirts.cmbPocket2
        cmbPocket(3) = frmShirts.cmbPocket3
        cmbPocket(4) = frmShirts.cmbPocket4
        cmbPocket(5) = frmShirts.cmbPocket5
        cmbPocket(6) = frmShirts.cmbPocket6
        cmbPocket(7) = frmShirts.cmbPocket7
        cmbPocket(8) = frmShirts.cmbPocket8

        ' Each pocket slot gets its width and height combos together: slot n takes cmbPktWidth n
        ' and cmbPktHeight n, so the three pocket arrays stay aligned by slot.
        cmbPocketWidth(1) = frmShirts.cmbPktWidth1
        cmbPocketHeight(1) = frmShirts.cmbPktHeight1
        cmbPocketWidth(2) = frmShirts.cmbPktWidth2
        cmbPocketHeight(2) = frmShirts.cmbPktHeight2
        cmbPocketWidth(3) = frmShirts.cmbPktWidth3
        cmbPocketHeight(3) = frmShirts.cmbPktHeight3
        cmbPocketWidth(4) = frmShirts.cmbPktWidth4
        cmbPocketHeight(4) = frmShirts.cmbPktHeight4
        cmbPocketWidth(5) = frmShirts.cmbPktWidth5
        cmbPocketHeight(5) = frmShirts.cmbPktHeight5
        cmbPocketWidth(6) = frmShirts.cmbPktWidth6
        cmbPocketHeight(6) = frmShirts.cmbPktHeight6
        cmbPocketWidth(7) = frmShirts.cmbPktWidth7
        cmbPocketHeight(7) = frmShirts.cmbPktHeight7
        cmbPocketWidth(8) = frmShirts.cmbPktWidth8
        cmbPocketHeight(8) = frmShirts.cmbPktHeight8

        ' The shirt loader binds the neck and arm adjustment controls with their reset buttons but
        ' no pant group, so the pant adjustment variables keep what an earlier loader set.
        seBNeckUpDown = frmShirts.seBNeckUpDown
        seBNeckLeftRight = frmShirts.seBNeckLeftRight
        seFNeckUpDown = frmShirts.seFNeckUpDown
        seFNeckLeftRight = frmShirts.seFNeckLeftRight
        btnFNeckReset = frmShirts.btnFNeckReset
        btnBNeckReset = frmShirts.btnBNeckReset

        seBArmUpDown = frmShirts.seBArmUpDown
        seBArmLeftRight = frmShirts.seBArmLeftRight
        seFArmUpDown = frmShirts.seFArmUpDown
        seFArmLeftRight = frmShirts.seFArmLeftRight
        btnFArmReset = frmShirts.btnFArmReset
        btnBArmReset = frmShirts.btnBArmReset
    End Sub

    ''' <summary>
    ''' Points the shared variables at the jacket form. It runs close to the shirt loader and adds
    ''' cmbRaiseWaist, the kick pleat and belt controls, the peplum, back-style and lining groups,
    ''' and closure slot 7 with midriff slot 2. Like the shirt loader, it binds the neck and arm
    ''' adjustment controls and no pant variables.
    ''' </summary>
    Friend Sub LoadJacketControlArrays()
        lstMainStyles = frmJackets.lstMainStyles
        lstFNeckStyles = frmJackets.lstFNeckStyles
        lstSleeveStyles = frmJackets.lstSleeveStyles
        lstSleeveCuffStyles = frmJackets.lstSleeveCuffs
        lstCollarStyles = frmJackets.lstCollarStyles
        chkSort = frmJackets.chkSort

        'menu bar items from the listbox object
        tbHome = frmJackets.tbHome
        tbCharts = frmJackets.tbCharts
        tbDefaults = frmJackets.tbDefaults
        tbSave = frmJackets.tbSave
        tbPrint = frmJackets.tbPrint
        tbGuideSheet = frmJackets.tbGuideSheet
        tbSloper = frmJackets.tbSloper
        tbHelp = frmJackets.tbHelp
        tbZoomAll = frmJackets.tbZoomAll
        tbZoomWin = frmJackets.tbZoomWin
        tbFullScreen = frmJackets.tbFullScreen
        tbEase = frmJackets.tbEase
        tbDecimal = frmJackets.tbDecimal

        CAD1 = frmJackets.CAD1
        CAD2 = frmJackets.CAD2
        CAD3 = frmJackets.CAD3

        rtfSummary = frmJackets.rtfSummary
        rtfDimensions = frmJackets.rtfDimensions
        rtfDefaults = frmJackets.rtfDefaults

        ' cmbRaiseWaist is assigned only by this loader.
        cmbRaiseWaist = frmJackets.cmbRaiseWaist
        cmbCasingWidth = frmJackets.cmbCasingWidth
        cmbFHemDepth = frmJackets.cmbFHemDepth
        cmbPleatWidth = frmJackets.cmbPleatWidth
        cmbRuffleWidth = frmJackets.cmbRuffleWidth
        cmbFNeckDepth = frmJackets.cmbFNeckDepth
        cmbBNeckDepth = frmJackets.cmbBNeckDepth
        cmbNeckPoint = frmJackets.cmbNeckPoint
        cmbNeckWidth = frmJackets.cmbNeckWidth
        cmbNeckSplit = frmJackets.cmbNeckSplit

        cmbButton = frmJackets.cmbButton
        cmbZipperType = frmJackets.cmbZipperType
        cmbShoulderDartPos = frmJackets.cmbShoulderDartPos
        cmbBShoulderDartLen = frmJackets.cmbBShoulderDartLen
        cmbFLDartLength = frmJackets.cmbFLDartLength
        cmbBLDartLength = frmJackets.cmbBLDartLength
        cmbFUDartLength = frmJackets.cmbFUDartLength
        cmbBUDartLength = frmJackets.cmbBUDartLength
        cmbSideArmPoint = frmJackets.cmbSideArmPoint
        cmbTummyAdj = frmJackets.cmbTummyAdj
        cmbFTorsoDartPosition = frmJackets.cmbFTorsoDartPosition
        cmbBTorsoDartPosition = frmJackets.cmbBTorsoDartPosition
        cmbShoulderLength = frmJackets.cmbShoulderLength
        cmbShoulderPoint = frmJackets.cmbShoulderPoint
        cmbArmhole = frmJackets.cmbArmhole
        cmbShoulderHeight = frmJackets.cmbShoulderHeight
        cmbDartWidth = frmJackets.cmbDartWidth
        cmbFYokeDepth = frmJackets.cmbFYokeDepth
        cmbBYokeDepth = frmJackets.cmbBYokeDepth
        cmbLength = frmJackets.cmbLength
        cmbStretch = frmJackets.cmbStretch
        cmbLPocketHeight = frmJackets.cmbLPocketHeight
        cmbPktDepth = frmJackets.cmbPktDepth
        cmbPktOpen = frmJackets.cmbPktOpen
        cmbPktBag = frmJackets.cmbPktBag

        cmbSleeveHemCir = frmJackets.cmbSleeveHemCir
        cmbSleeveCuffWidth = frmJackets.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmJackets.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmJackets.cmbSleeveCapHeight
        cmbSleeveLength = frmJackets.cmbSleeveLength
        cmbSleeveHemWidth = frmJackets.cmbSleeveHemWidth
        cmbSleeveFlare = frmJackets.cmbSleeveFlare
        cmbSleeveElbowCir = frmJackets.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmJackets.cmbSleeveElbowDepth
        cmbSleevePleatWidth = frmJackets.cmbSleevePleatWidth

        cmbCollar = frmJackets.cmbCollar
        cmbCollarBandWidth = frmJackets.cmbCollarBandWidth
        cmbCollarBandHeight = frmJackets.cmbCollarBandHeight
        cmbCollarPoints = frmJackets.cmbCollarPoints
        cmbCollarSpread = frmJackets.cmbCollarSpread
        cmbNotchWidth = frmJackets.cmbNotchWidth
        cmbNotchDepth = frmJackets.cmbNotchDepth
        cmbNotchPoint = frmJackets.cmbNotchPoint
        cmbLapelAngle = frmJackets.cmbLapelAngle
        cmbLapelWidth = frmJackets.cmbLapelWidth
        cmbPeakDepth = frmJackets.cmbPeakDepth
        cmbNotchAngle = frmJackets.cmbNotchAngle

        cmbCfExtension = frmJackets.cmbCfExtension
        cmbCbExtension = frmJackets.cmbCbExtension

        cmbFlare = frmJackets.cmbFlare
        ' Only this loader binds cmbKickPleat, cmbBeltWidth and the two belt check boxes. Once
        ' set, they stay on the jacket form whichever loader runs next.
        cmbKickPleat = frmJackets.cmbKickPleat
        cmbBeltWidth = frmJackets.cmbBeltWidth

        chkSfBoxPleat = frmJackets.chkSFPleat
        chkCfBoxPleat = frmJackets.chkCfBoxPleat
        chkCbBoxPleat = frmJackets.chkCbBoxPleat
        chkBKickPleat = frmJackets.chkBKickPleat
        chkBeltBack = frmJackets.chkBeltBack
        chkBeltFront = frmJackets.chkBeltFront


        cmbChestEase = frmJackets.cmbChestEase
        cmbWaistEase = frmJackets.cmbWaistEase
        cmbHipEase = frmJackets.cmbHipEase

        cmbSeams = frmJackets.cmbSeams
        cmbFacings = frmJackets.cmbFacings
        cmbHemWidth = frmJackets.cmbHem
        chkCasing = frmJackets.chkCasing

        chkFYoke = frmJackets.chkFYoke
        chkBYoke = frmJackets.chkBYoke

        YokeStyleBtns(1) = frmJackets.optYokeStyle1
        YokeStyleBtns(2) = frmJackets.optYokeStyle2
        YokeStyleBtns(3) = frmJackets.optYokeStyle3
        YokeStyleBtns(4) = frmJackets.optYokeStyle4
        YokeSeamBtns(1) = frmJackets.optYokeSeam1
        YokeSeamBtns(2) = frmJackets.optYokeSeam2
        YokeSeamBtns(3) = frmJackets.optYokeSeam3
        YokeSeamBtns(4) = frmJackets.optYokeSeam4
        YokeSeamBtns(5) = frmJackets.optYokeSeam5

        ' PeplumBtns, slots 1 to 3, and CbStyleBtns, slots 1 to 2, come only from the jacket form.
        ' The second group takes buttons named optCbBack.
        PeplumBtns(1) = frmJackets.optPeplum1
        PeplumBtns(2) = frmJackets.optPeplum2
        PeplumBtns(3) = frmJackets.optPeplum3

        CbStyleBtns(1) = frmJackets.optCbBack1
        CbStyleBtns(2) = frmJackets.optCbBack2

        BNeckBtns(1) = frmJackets.optBNeck1
        BNeckBtns(2) = frmJackets.optBNeck2
        BNeckBtns(3) = frmJackets.optBNeck3
        BNeckBtns(4) = frmJackets.optBNeck4
        BNeckBtns(5) = frmJackets.optBNeck5

        UClosureBtns(0) = frmJackets.optClosure0
        UClosureBtns(1) = frmJackets.optClosure1
        UClosureBtns(2) = frmJackets.optClosure2
        UClosureBtns(3) = frmJackets.optClosure3
        UClosureBtns(4) = frmJackets.optClosure4
        UClosureBtns(5) = frmJackets.optClosure5
        UClosureBtns(14) = frmJackets.optClosure14
        ' SetPeplumStyles also sets closure slot 7 and the midriff's waistband button 2, which this screen lacks: its
        ' hidden buttons (frmJackets.CYVERA.vb).
        UClosureBtns(7) = frmJackets.optClosure7
        ' No other loader in this module assigns UClosureBtns(7) or any MidriffBtns slot, so once
        ' this line runs, those two references stay with the jacket form.
        MidriffBtns(2) = frmJackets.optMidriff2

        BClosureBtns(0) = frmJackets.optBClosure0
        BClosureBtns(1) = frmJackets.optBClosure1
        BClosureBtns(2) = frmJackets.optBClosure2
        BClosureBtns(3) = frmJackets.optBClosure3
        BClosureBtns(4) = frmJackets.optBClosure4

        UFDartBtns(0) = frmJackets.optFDarts0
        UFDartBtns(1) = frmJackets.optFDarts1
        UFDartBtns(2) = frmJackets.optFDarts2
        UFDartBtns(3) = frmJackets.optFDarts3
        UFDartBtns(4) = frmJackets.optFDarts4

        UBDartBtns(0) = frmJackets.optBDarts0
        UBDartBtns(1) = frmJackets.optBDarts1
        UBDartBtns(2) = frmJackets.optBDarts2
        UBDartBtns(3) = frmJackets.optBDarts3
        UBDartBtns(4) = frmJackets.optBDarts4
        UBDartBtns(5) = frmJackets.optBDarts5
        UBDartBtns(6) = frmJackets.optBDarts6
        UBDartBtns(7) = frmJackets.optBDarts7
        UBDartBtns(8) = frmJackets.optBDarts8
        UBDartBtns(9) = frmJackets.optBDarts9

        ' HemSweepBtns slots 1 and 2 are shared with the shirt form.
        HemSweepBtns(1) = frmJackets.optHemSweep1
        HemSweepBtns(2) = frmJackets.optHemSweep2

        chkCollarBand = frmJackets.chkCollarBand
        CollarStyleBtns(1) = frmJackets.optCollarLine1
        CollarStyleBtns(2) = frmJackets.optCollarLine2
        CollarShawlNotchBtns(1) = frmJackets.optShawlNotchType1
        CollarShawlNotchBtns(2) = frmJackets.optShawlNotchType2
        CollarShawlNotchBtns(3) = frmJackets.optShawlNotchType3
        CollarNotchBtns(1) = frmJackets.optNotchType1
        CollarNotchBtns(2) = frmJackets.optNotchType2
        CollarRollBtns(1) = frmJackets.optRollType1
        CollarRollBtns(2) = frmJackets.optRollType2
        CollarRollBtns(3) = frmJackets.optRollType3
        CollarRollBtns(4) = frmJackets.optRollType4

        LapelBtns(1) = frmJackets.optLapel1
        LapelBtns(2) = frmJackets.optLapel2
        LapelBtns(3) = frmJackets.optLapel3
        LapelShapeBtns(1) = frmJackets.optLapelShape1
        LapelShapeBtns(2) = frmJackets.optLapelShape2

        SleeveSeamBtns(1) = frmJackets.optUnderarmSeam1
        SleeveSeamBtns(2) = frmJackets.optUnderarmSeam2
        SleeveSeamBtns(3) = frmJackets.optUnderarmSeam3
        SleeveSeamBtns(4) = frmJackets.optUnderarmSeam4
        cmdCapReset = frmJackets.cmdCapReset
        cmdCapDown = frmJackets.cmdCapDown
        cmdCapUp = frmJackets.cmdCapUp
        SleeveHemShapeBtns(1) = frmJackets.optSleeveHemShape1
        SleeveHemShapeBtns(2) = frmJackets.optSleeveHemShape2
        SleeveHemShapeBtns(3) = frmJackets.optSleeveHemShape3
        SleeveHemShapeBtns(4) = frmJackets.optSleeveHemShape4
        SleeveLengthBtns(1) = frmJackets.optSlvLength1
        SleeveLengthBtns(2) = frmJackets.optSlvLength2
        SleeveLengthBtns(3) = frmJackets.optSlvLength3
        SleeveLengthBtns(4) = frmJackets.optSlvLength4
        SleevePlacketBtns(0) = frmJackets.optPlacket0
        SleevePlacketBtns(1) = frmJackets.optPlacket1
        SleevePlacketBtns(2) = frmJackets.optPlacket2
        chkSleeveGusset = frmJackets.chkSleeveGusset
        chkDetachableSleeve = frmJackets.chkDetachable
        chkShoulderPlacket = frmJackets.chkShoulderPlacket
        LPockets(0) = frmJackets.optLPocket0
        LPockets(1) = frmJackets.optLPocket1
        LPockets(2) = frmJackets.optLPocket2
        LPockets(3) = frmJackets.optLPocket3
        LPockets(4) = frmJackets.optLPocket4
        LPockets(5) = frmJackets.optLPocket5
        LPockets(6) = frmJackets.optLPocket6
        LPockets(7) = frmJackets.optLPocket7
        LPockets(8) = frmJackets.optLPocket8
        LPockets(9) = frmJackets.optLPocket9
        LPockets(10) = frmJackets.optLPocket10

        FTorsoDartBtns(0) = frmJackets.optFTorsoDarts0
        FTorsoDartBtns(1) = frmJackets.optFTorsoDarts1
        FTorsoDartBtns(2) = frmJackets.optFTorsoDarts2

        BTorsoDartBtns(0) = frmJackets.optBTorsoDarts0
        BTorsoDartBtns(1) = frmJackets.optBTorsoDarts1
        BTorsoDartBtns(2) = frmJackets.optBTorsoDarts2

        WaistFitBtns(1) = frmJackets.optWaistFit1
        WaistFitBtns(2) = frmJackets.optWaistFit2
        WaistFitBtns(3) = frmJackets.optWaistFit3

        HemShapeBtns(1) = frmJackets.optHemShape1
        HemShapeBtns(2) = frmJackets.optHemShape2
        HemShapeBtns(3) = frmJackets.optHemShape3
        HemShapeBtns(4) = frmJackets.optHemShape4
        HemShapeBtns(5) = frmJackets.optHemShape5
        HemBtns(0) = frmJackets.optHem0
        HemBtns(1) = frmJackets.optHem1
        HemBtns(2) = frmJackets.optHem2
        HemBtns(3) = frmJackets.optHem3
        HemBtns(4) = frmJackets.optHem4
        HemBtns(5) = frmJackets.optHem5

        ' LiningBtns, slots 1 and 2, is filled only by this loader.
        LiningBtns(1) = frmJackets.optLining1
        LiningBtns(2) = frmJackets.optLining2

        lblCapEase = frmJackets.lblCapEase

        cmbPocket(1) = frmJackets.cmbPocket1
        cmbPocket(2) = frmJackets.cmbPocket2
        cmbPocket(3) = frmJackets.cmbPocket3
        cmbPocket(4) = frmJackets.cmbPocket4
        cmbPocket(5) = frmJackets.cmbPocket5
        cmbPocket(6) = frmJackets.cmbPocket6
        cmbPocket(7) = frmJackets.cmbPocket7
        cmbPocket(8) = frmJackets.cmbPocket8

        cmbPocketWidth(1) = frmJackets.cmbPktWidth1
        cmbPocketHeight(1) = frmJackets.cmbPktHeight1
        cmbPocketWidth(2) = frmJackets.cmbPktWidth2
        cmbPocketHeight(2) = frmJackets.cmbPktHeight2
        cmbPocketWidth(3) = frmJackets.cmbPktWidth3
        cmbPocketHeight(3) = frmJackets.cmbPktHeight3
        cmbPocketWidth(4) = frmJackets.cmbPktWidth4
        cmbPocketHeight(4) = frmJackets.cmbPktHeight4
        cmbPocketWidth(5) = frmJackets.cmbPktWidth5
        cmbPocketHeight(5) = frmJackets.cmbPktHeight5
        cmbPocketWidth(6) = frmJackets.cmbPktWidth6
        cmbPocketHeight(6) = frmJackets.cmbPktHeight6
        cmbPocketWidth(7) = frmJackets.cmbPktWidth7
        cmbPocketHeight(7) = frmJackets.cmbPktHeight7
        cmbPocketWidth(8) = frmJackets.cmbPktWidth8
        cmbPocketHeight(8) = frmJackets.cmbPktHeight8

        seBNeckUpDown = frmJackets.seBNeckUpDown
        seBNeckLeftRight = frmJackets.seBNeckLeftRight
        seFNeckUpDown = frmJackets.seFNeckUpDown
        seFNeckLeftRight = frmJackets.seFNeckLeftRight
        btnFNeckReset = frmJackets.btnFNeckReset
        btnBNeckReset = frmJackets.btnBNeckReset

        seBArmUpDown = frmJackets.seBArmUpDown
        seBArmLeftRight = frmJackets.seBArmLeftRight
        seFArmUpDown = frmJackets.seFArmUpDown
        seFArmLeftRight = frmJackets.seFArmLeftRight
        btnFArmReset = frmJackets.btnFArmReset
        btnBArmReset = frmJackets.btnBArmReset
    End Sub

    ''' <summary>
    ''' Points the shared variables at the jumpsuit form. It combines the upper-body groups of the
    ''' shirt and jacket loaders with the pant groups of the pants loader: crotch cut, leg cut, pant
    ''' length, pant hem and pant adjustment controls. It is one of the two loaders, with the sloper
    ''' one, that bind neck, arm and pant adjustment controls together.
    ''' </summary>
    Friend Sub LoadJumpsuitControlArrays()
        lstMainStyles = frmJumpsuits.lstMainStyles
        lstFNeckStyles = frmJumpsuits.lstFNeckStyles
        lstSleeveStyles = frmJumpsuits.lstSleeveStyles
        lstSleeveCuffStyles = frmJumpsuits.lstSleeveCuffs
        lstCollarStyles = frmJumpsuits.lstCollarStyles
        chkSort = frmJumpsuits.chkSort

        'menu bar items from the listbox object
        tbHome = frmJumpsuits.tbHome
        tbCharts = frmJumpsuits.tbCharts
        tbDefaults = frmJumpsuits.tbDefaults
        tbSave = frmJumpsuits.tbSave
        tbPrint = frmJumpsuits.tbPrint
        tbGuideSheet = frmJumpsuits.tbGuideSheet
        tbSloper = frmJumpsuits.tbSloper
        tbHelp = frmJumpsuits.tbHelp
        tbZoomAll = frmJumpsuits.tbZoomAll
        tbZoomWin = frmJumpsuits.tbZoomWin
        tbFullScreen = frmJumpsuits.tbFullScreen
        tbEase = frmJumpsuits.tbEase
        tbDecimal = frmJumpsuits.tbDecimal

        CAD1 = frmJumpsuits.CAD1
        CAD2 = frmJumpsuits.CAD2
        CAD3 = frmJumpsuits.CAD3

        rtfSummary = frmJumpsuits.rtfSummary
        rtfDimensions = frmJumpsuits.rtfDimensions
        rtfDefaults = frmJumpsuits.rtfDefaults

        ' CrotchCutBtns fills slots 1 to 3 here and on the pants form. The defaults form's cut
        ' buttons go to the separate DCrotchCutBtns array.
        CrotchCutBtns(1) = frmJumpsuits.optPantCut1
        CrotchCutBtns(2) = frmJumpsuits.optPantCut2
        CrotchCutBtns(3) = frmJumpsuits.optPantCut3

        ' This block takes cmbRuffleWidth from a control named cmbFlounceWidth. cmbFlare is
        ' assigned here and again in the knee block below, both times from frmJumpsuits.cmbFlare.
        cmbStretch = frmJumpsuits.cmbStretch
        cmbPleatWidth = frmJumpsuits.cmbPleatWidth
        cmbZipperType = frmJumpsuits.cmbZipperType
        chkBKickPleat = frmJumpsuits.chkBKickPleat
        cmbFlare = frmJumpsuits.cmbFlare
        cmbCrotchWidth = frmJumpsuits.cmbCrotchWidth
        cmbCuffWidth = frmJumpsuits.cmbCuffWidth
        cmbRuffleWidth = frmJumpsuits.cmbFlounceWidth

        chkCfBoxPleat = frmJumpsuits.chkCfBoxPleat
        chkCbBoxPleat = frmJumpsuits.chkCbBoxPleat

        cmbFNeckDepth = frmJumpsuits.cmbFNeckDepth
        cmbBNeckDepth = frmJumpsuits.cmbBNeckDepth
        cmbNeckPoint = frmJumpsuits.cmbNeckPoint
        cmbNeckWidth = frmJumpsuits.cmbNeckWidth
        cmbNeckSplit = frmJumpsuits.cmbNeckSplit

        cmbButton = frmJumpsuits.cmbButton

        cmbCasingWidth = frmJumpsuits.cmbCasingWidth

        cmbShoulderDartPos = frmJumpsuits.cmbShoulderDartPos
        cmbBShoulderDartLen = frmJumpsuits.cmbBShoulderDartLen
        cmbFLDartLength = frmJumpsuits.cmbFLDartLength
        cmbBLDartLength = frmJumpsuits.cmbBLDartLength
        cmbFUDartLength = frmJumpsuits.cmbFUDartLength
        cmbBUDartLength = frmJumpsuits.cmbBUDartLength

        cmbFTorsoDartPosition = frmJumpsuits.cmbFTorsoDartPosition
        cmbBTorsoDartPosition = frmJumpsuits.cmbBTorsoDartPosition
        cmbSideArmPoint = frmJumpsuits.cmbSideArmPoint
        cmbShoulderLength = frmJumpsuits.cmbShoulderLength
        cmbShoulderPoint = frmJumpsuits.cmbShoulderPoint
        cmbShoulderHeight = frmJumpsuits.cmbShoulderHeight
        cmbArmhole = frmJumpsuits.cmbArmhole
        cmbShoulderHeight = frmJumpsuits.cmbShoulderHeight
        cmbDartWidth = frmJumpsuits.cmbDartWidth
        cmbFYokeDepth = frmJumpsuits.cmbFYokeDepth
        cmbBYokeDepth = frmJumpsuits.cmbBYokeDepth
        cmbLength = frmJumpsuits.cmbLength

        ' The hip, knee and hem circumference combos are shared with the pants loader. The
        ' defaults loader also assigns the hip and knee ones, but not cmbHemCir.
        cmbHipDepth = frmJumpsuits.cmbHipDepth
        cmbHipShape = frmJumpsuits.cmbHipShape
        cmbKneeDepth = frmJumpsuits.cmbKneeDepth
        cmbFlare = frmJumpsuits.cmbFlare
        cmbKneeWidth = frmJumpsuits.cmbKneeWidth
        cmbHemCir = frmJumpsuits.cmbHemCir
        cmbPantHemMove = frmJumpsuits.cmbPantHemMove

        cmbLPocketHeight = frmJumpsuits.cmbLPocketHeight
        cmbPktDepth = frmJumpsuits.cmbPktDepth
        cmbPktOpen = frmJumpsuits.cmbPktOpen
        cmbPktBag = frmJumpsuits.cmbPktBag

        cmbSleeveHemCir = frmJumpsuits.cmbSleeveHemCir
        cmbSleeveCuffWidth = frmJumpsuits.cmbSleeveCuffWidth
        cmbSleeveCuffLength = frmJumpsuits.cmbSleeveCuffLength
        cmbSleeveCapHeight = frmJumpsuits.cmbSleeveCapHeight
        cmbSleeveLength = frmJumpsuits.cmbSleeveLength
        cmbSleeveHemWidth = frmJumpsuits.cmbSleeveHemWidth
        cmbSleeveFlare = frmJumpsuits.cmbSleeveFlare
        cmbSleeveElbowCir = frmJumpsuits.cmbSleeveElbowCir
        cmbSleeveElbowDepth = frmJumpsuits.cmbSleeveElbowDepth
        cmbSleevePleatWidth = frmJumpsuits.cmbSleevePleatWidth

        cmbCollar = frmJumpsuits.cmbCollar
        cmbCollarBandWidth = frmJumpsuits.cmbCollarBandWidth
        cmbCollarBandHeight = frmJumpsuits.cmbCollarBandHeight
        cmbCollarPoints = frmJumpsuits.cmbCollarPoints
        cmbCollarSpread = frmJumpsuits.cmbCollarSpread
        cmbNotchWidth = frmJumpsuits.cmbNotchWidth
        cmbNotchDepth = frmJumpsuits.cmbNotchDepth
        cmbNotchPoint = frmJumpsuits.cmbNotchPoint
        cmbLapelAngle = frmJumpsuits.cmbLapelAngle
        cmbLapelWidth = frmJumpsuits.cmbLapelWidth
        cmbPeakDepth = frmJumpsuits.cmbPeakDepth
        cmbNotchAngle = frmJumpsuits.cmbNotchAngle

        cmbFCrotchExt = frmJumpsuits.cmbFCrotchExt
        cmbBCrotchExt = frmJumpsuits.cmbBCrotchExt


        cmbChestEase = frmJumpsuits.cmbChestEase
        cmbWaistEase = frmJumpsuits.cmbWaistEase
        cmbHipEase = frmJumpsuits.cmbHipEase
        cmbCrotchEase = frmJumpsuits.cmbCrotchEase

        cmbSeams = frmJumpsuits.cmbSeams
        cmbFacings = frmJumpsuits.cmbFacings
        cmbHemWidth = frmJumpsuits.cmbHem
        cmbCfExtension = frmJumpsuits.cmbCfExtension
        cmbCbExtension = frmJumpsuits.cmbCbExtension

        ' BikiniStyleBtns takes slots 1 to 4 from buttons named optLeotardLegCut. The pants loader
        ' fills only slots 1 to 3, so after a pants load slot 4 still names this form's button.
        BikiniStyleBtns(1) = frmJumpsuits.optLeotardLegCut1
        BikiniStyleBtns(2) = frmJumpsuits.optLeotardLegCut2
        BikiniStyleBtns(3) = frmJumpsuits.optLeotardLegCut3
        BikiniStyleBtns(4) = frmJumpsuits.optLeotardLegCut4


        ' PantStyleBtns, slots 1 and 2, is bound only by this loader.
        PantStyleBtns(1) = frmJumpsuits.optPStyle1
        PantStyleBtns(2) = frmJumpsuits.optPStyle2


        PantLegStyleBtns(1) = frmJumpsuits.optLegCut1
        PantLegStyleBtns(2) = frmJumpsuits.optLegCut2
        PantLegStyleBtns(3) = frmJumpsuits.optLegCut3
        PantLegStyleBtns(4) = frmJumpsuits.optLegCut4
        PantLegStyleBtns(5) = frmJumpsuits.optLegCut5

        BNeckBtns(1) = frmJumpsuits.optBNeck1
        BNeckBtns(2) = frmJumpsuits.optBNeck2
        BNeckBtns(3) = frmJumpsuits.optBNeck3
        BNeckBtns(4) = frmJumpsuits.optBNeck4
        BNeckBtns(5) = frmJumpsuits.optBNeck5

        UClosureBtns(0) = frmJumpsuits.optClosure0
        UClosureBtns(1) = frmJumpsuits.optClosure1
        UClosureBtns(2) = frmJumpsuits.optClosure2
        UClosureBtns(3) = frmJumpsuits.optClosure3
        UClosureBtns(4) = frmJumpsuits.optClosure4
        UClosureBtns(5) = frmJumpsuits.optClosure5
        UClosureBtns(14) = frmJumpsuits.optClosure14

        BClosureBtns(0) = frmJumpsuits.optBClosure0
        BClosureBtns(1) = frmJumpsuits.optBClosure1
        BClosureBtns(2) = frmJumpsuits.optBClosure2
        BClosureBtns(3) = frmJumpsuits.optBClosure3
        BClosureBtns(4) = frmJumpsuits.optBClosure4

        UFDartBtns(0) = frmJumpsuits.optFDarts0
        UFDartBtns(1) = frmJumpsuits.optFDarts1
        UFDartBtns(2) = frmJumpsuits.optFDarts2
        UFDartBtns(3) = frmJumpsuits.optFDarts3
        UFDartBtns(4) = frmJumpsuits.optFDarts4
        UBDartBtns(0) = frmJumpsuits.optBDarts0
        UBDartBtns(1) = frmJumpsuits.optBDarts1
        UBDartBtns(2) = frmJumpsuits.optBDarts2
        UBDartBtns(3) = frmJumpsuits.optBDarts3
        UBDartBtns(4) = frmJumpsuits.optBDarts4
        UBDartBtns(5) = frmJumpsuits.optBDarts5
        UBDartBtns(6) = frmJumpsuits.optBDarts6
        UBDartBtns(7) = frmJumpsuits.optBDarts7
        UBDartBtns(8) = frmJumpsuits.optBDarts8
        UBDartBtns(9) = frmJumpsuits.optBDarts9

        chkFYoke = frmJumpsuits.chkFYoke
        chkBYoke = frmJumpsuits.chkBYoke
        YokeStyleBtns(1) = frmJumpsuits.optYokeStyle1
        YokeStyleBtns(2) = frmJumpsuits.optYokeStyle2
        YokeStyleBtns(3) = frmJumpsuits.optYokeStyle3
        YokeStyleBtns(4) = frmJumpsuits.optYokeStyle4
        YokeSeamBtns(1) = frmJumpsuits.optYokeSeam1
        YokeSeamBtns(2) = frmJumpsuits.optYokeSeam2
        YokeSeamBtns(3) = frmJumpsuits.optYokeSeam3
        YokeSeamBtns(4) = frmJumpsuits.optYokeSeam4
        YokeSeamBtns(5) = frmJumpsuits.optYokeSeam5

        chkCollarBand = frmJumpsuits.chkCollarBand
        CollarStyleBtns(1) = frmJumpsuits.optCollarLine1
        CollarStyleBtns(2) = frmJumpsuits.optCollarLine2
        CollarShawlNotchBtns(1) = frmJumpsuits.optShawlNotchType1
        CollarShawlNotchBtns(2) = frmJumpsuits.optShawlNotchType2
        CollarShawlNotchBtns(3) = frmJumpsuits.optShawlNotchType3
        CollarNotchBtns(1) = frmJumpsuits.optNotchType1
        CollarNotchBtns(2) = frmJumpsuits.optNotchType2
        CollarRollBtns(1) = frmJumpsuits.optRollType1
        CollarRollBtns(2) = frmJumpsuits.optRollType2
        CollarRollBtns(3) = frmJumpsuits.optRollType3
        CollarRollBtns(4) = frmJumpsuits.optRollType4

        LapelShapeBtns(1) = frmJumpsuits.optLapelShape1
        LapelShapeBtns(2) = frmJumpsuits.optLapelShape2

        LapelBtns(1) = frmJumpsuits.optLapel1
        LapelBtns(2) = frmJumpsuits.optLapel2
        LapelBtns(3) = frmJumpsuits.optLapel3

        cmdCapReset = frmJumpsuits.cmdCapReset
        cmdCapDown = frmJumpsuits.cmdCapDown
        cmdCapUp = frmJumpsuits.cmdCapUp

        SleeveSeamBtns(1) = frmJumpsuits.optUnderarmSeam1
        SleeveSeamBtns(2) = frmJumpsuits.optUnderarmSeam2
        SleeveSeamBtns(3) = frmJumpsuits.optUnderarmSeam3
        SleeveSeamBtns(4) = frmJumpsuits.optUnderarmSeam4
        SleeveHemShapeBtns(1) = frmJumpsuits.optSleeveHemShape1
        SleeveHemShapeBtns(2) = frmJumpsuits.optSleeveHemShape2
        SleeveHemShapeBtns(3) = frmJumpsuits.optSleeveHemShape3
        SleeveHemShapeBtns(4) = frmJumpsuits.optSleeveHemShape4
        SleeveLengthBtns(1) = frmJumpsuits.optSlvLength1
        SleeveLengthBtns(2) = frmJumpsuits.optSlvLength2
        SleeveLengthBtns(3) = frmJumpsuits.optSlvLength3
        SleeveLengthBtns(4) = frmJumpsuits.optSlvLength4
        SleevePlacketBtns(0) = frmJumpsuits.optPlacket0
        SleevePlacketBtns(1) = frmJumpsuits.optPlacket1
        SleevePlacketBtns(2) = frmJumpsuits.optPlacket2
        chkSleeveGusset = frmJumpsuits.chkSleeveGusset
        chkDetachableSleeve = frmJumpsuits.chkDetachable

        chkShoulderPlacket = frmJumpsuits.chkShoulderPlacket

        LPockets(0) = frmJumpsuits.optLPocket0
        LPockets(1) = frmJumpsuits.optLPocket1
        LPockets(2) = frmJumpsuits.optLPocket2
        LPockets(3) = frmJumpsuits.optLPocket3
        LPockets(4) = frmJumpsuits.optLPocket4
        LPockets(5) = frmJumpsuits.optLPocket5
        LPockets(6) = frmJumpsuits.optLPocket6
        LPockets(7) = frmJumpsuits.optLPocket7
        LPockets(8) = frmJumpsuits.optLPocket8
        LPockets(9) = frmJumpsuits.optLPocket9
        LPockets(10) = frmJumpsuits.optLPocket10

        FTorsoDartBtns(0) = frmJumpsuits.optFTorsoDarts0
        FTorsoDartBtns(1) = frmJumpsuits.optFTorsoDarts1
        FTorsoDartBtns(2) = frmJumpsuits.optFTorsoDarts2

        BTorsoDartBtns(0) = frmJumpsuits.optBTorsoDarts0
        BTorsoDartBtns(1) = frmJumpsuits.optBTorsoDarts1
        BTorsoDartBtns(2) = frmJumpsuits.optBTorsoDarts2

        ' Only slots 1 to 3 of both waist dart arrays are set here, so slot 0 of FWaistDartBtns
        ' and BWaistDartBtns keeps the sloper's or the pants form's button if either was loaded
        ' before.
        FWaistDartBtns(1) = frmJumpsuits.optFWaistDarts1
        FWaistDartBtns(2) = frmJumpsuits.optFWaistDarts2
        FWaistDartBtns(3) = frmJumpsuits.optFWaistDarts3

        BWaistDartBtns(1) = frmJumpsuits.optBWaistDarts1
        BWaistDartBtns(2) = frmJumpsuits.optBWaistDarts2
        BWaistDartBtns(3) = frmJumpsuits.optBWaistDarts3

        WaistFitBtns(1) = frmJumpsuits.optWaistFit1
        WaistFitBtns(2) = frmJumpsuits.optWaistFit2
        WaistFitBtns(3) = frmJumpsuits.optWaistFit3

        ' HemShapeBtns reaches slot 7 only on this form. The shirt and jacket loaders stop at slot
        ' 5.
        HemShapeBtns(1) = frmJumpsuits.optHemShape1
        HemShapeBtns(2) = frmJumpsuits.optHemShape2
        HemShapeBtns(3) = frmJumpsuits.optHemShape3
        HemShapeBtns(4) = frmJumpsuits.optHemShape4
        HemShapeBtns(5) = frmJumpsuits.optHemShape5
        HemShapeBtns(6) = frmJumpsuits.optHemShape6
        HemShapeBtns(7) = frmJumpsuits.optHemShape7
        ' Here the optHem buttons go to PantHemBtns, slots 0 to 5, as on the pants form, not to
        ' HemBtns as on the shirt and jacket forms.
        PantHemBtns(0) = frmJumpsuits.optHem0
        PantHemBtns(1) = frmJumpsuits.optHem1
        PantHemBtns(2) = frmJumpsuits.optHem2
        PantHemBtns(3) = frmJumpsuits.optHem3
        PantHemBtns(4) = frmJumpsuits.optHem4
        PantHemBtns(5) = frmJumpsuits.optHem5

        ' PantLengthBtns uses slots 1 to 5 here and on the pants form. The defaults form's length
        ' buttons go to DPantLengthBtns instead.
        PantLengthBtns(1) = frmJumpsuits.optPantLength1
        PantLengthBtns(2) = frmJumpsuits.optPantLength2
        PantLengthBtns(3) = frmJumpsuits.optPantLength3
        PantLengthBtns(4) = frmJumpsuits.optPantLength4
        PantLengthBtns(5) = frmJumpsuits.optPantLength5

        lblCapEase = frmJumpsuits.lblCapEase
        ' chkPantGusset is shared with the pants loader only.
        chkPantGusset = frmJumpsuits.chkPantGusset

        cmbPocket(1) = frmJumpsuits.cmbPocket1
        cmbPocket(2) = frmJumpsuits.cmbPocket2
        cmbPocket(3) = frmJumpsuits.cmbPocket3
        cmbPocket(4) = frmJumpsuits.cmbPocket4
        cmbPocket(5) = frmJumpsuits.cmbPocket5
        cmbPocket(6) = frmJumpsuits.cmbPocket6
        cmbPocket(7) = frmJumpsuits.cmbPocket7
        cmbPocket(8) = frmJumpsuits.cmbPocket8

        cmbPocketWidth(1) = frmJumpsuits.cmbPktWidth1
        cmbPocketHeight(1) = frmJumpsuits.cmbPktHeight1
        cmbPocketWidth(2) = frmJumpsuits.cmbPktWidth2
        cmbPocketHeight(2) = frmJumpsuits.cmbPktHeight2
        cmbPocketWidth(3) = frmJumpsuits.cmbPktWidth3
        cmbPocketHeight(3) = frmJumpsuits.cmbPktHeight3
        cmbPocketWidth(4) = frmJumpsuits.cmbPktWidth4
        cmbPocketHeight(4) = frmJumpsuits.cmbPktHeight4
        cmbPocketWidth(5) = frmJumpsuits.cmbPktWidth5
        cmbPocketHeight(5) = frmJumpsuits.cmbPktHeight5
        cmbPocketWidth(6) = frmJumpsuits.cmbPktWidth6
        cmbPocketHeight(6) = frmJumpsuits.cmbPktHeight6
        cmbPocketWidth(7) = frmJumpsuits.cmbPktWidth7
        cmbPocketHeight(7) = frmJumpsuits.cmbPktHeight7
        cmbPocketWidth(8) = frmJumpsuits.cmbPktWidth8
        cmbPocketHeight(8) = frmJumpsuits.cmbPktHeight8

        seBNeckUpDown = frmJumpsuits.seBNeckUpDown
        seBNeckLeftRight = frmJumpsuits.seBNeckLeftRight
        seFNeckUpDown = frmJumpsuits.seFNeckUpDown
        seFNeckLeftRight = frmJumpsuits.seFNeckLeftRight
        btnFNeckReset = frmJumpsuits.btnFNeckReset
        btnBNeckReset = frmJumpsuits.btnBNeckReset

        seBArmUpDown = frmJumpsuits.seBArmUpDown
        seBArmLeftRight = frmJumpsuits.seBArmLeftRight
        seFArmUpDown = frmJumpsuits.seFArmUpDown
        seFArmLeftRight = frmJumpsuits.seFArmLeftRight
        btnFArmReset = frmJumpsuits.btnFArmReset
        btnBArmReset = frmJumpsuits.btnBArmReset

        ' The pant adjustment controls and their reset buttons are bound here, as on the sloper
        ' and pants forms.
        seBPantUpDown = frmJumpsuits.seBPantUpDown
        seBPantLeftRight = frmJumpsuits.seBPantLeftRight
        seFPantUpDown = frmJumpsuits.seFPantUpDown
        seFPantLeftRight = frmJumpsuits.seFPantLeftRight
        btnFPantReset = frmJumpsuits.btnFPantReset
        btnBPantReset = frmJumpsuits.btnBPantReset
    End Sub

    ''' <summary>
    ''' Points the shared variables at the pants form. It binds the toolbar, CAD controls, text
    ''' boxes, lower-body combos, waist, closure, dart, pocket, hem and length groups, and the pant
    ''' adjustment controls only. It assigns no neck, arm, sleeve or collar variables, and not
    ''' cmbChestEase, so those keep naming the last form that set them.
    ''' </summary>
    Friend Sub LoadPantsControlArrays()
        lstMainStyles = frmPants.lstMainStyles
        chkSort = frmPants.chkSort

        'menu bar items from the listbox object
        tbHome = frmPants.tbHome
        tbCharts = frmPants.tbCharts
        tbDefaults = frmPants.tbDefaults
        tbSave = frmPants.tbSave
        tbPrint = frmPants.tbPrint
        tbGuideSheet = frmPants.tbGuideSheet
        tbSloper = frmPants.tbSloper
        tbHelp = frmPants.tbHelp
        tbZoomAll = frmPants.tbZoomAll
        tbZoomWin = frmPants.tbZoomWin
        tbFullScreen = frmPants.tbFullScreen
        tbEase = frmPants.tbEase
        tbDecimal = frmPants.tbDecimal

        CAD1 = frmPants.CAD1
        CAD2 = frmPants.CAD2
        CAD3 = frmPants.CAD3

        rtfSummary = frmPants.rtfSummary
        rtfDimensions = frmPants.rtfDimensions
        rtfDefaults = frmPants.rtfDefaults

        cmbStretch = frmPants.cmbStretch
        cmbCrotchWidth = frmPants.cmbCrotchWidth

        cmbZipperType = frmPants.cmbZipperType
        cmbFLDartLength = frmPants.cmbFLDartLength
        cmbBLDartLength = frmPants.cmbBLDartLength
        cmbPleatWidth = frmPants.cmbPleatWidth
        ' cmbLYokeDepth and, below, cmbPanelWidth are assigned only by this loader. cmbLYokeDepth,
        ' cmbPleatWidth and cmbFlare are each assigned twice in this sub from the same control, so
        ' the second assignment leaves the reference unchanged.
        cmbLYokeDepth = frmPants.cmbLYokeDepth

        cmbLength = frmPants.cmbLength
        cmbHipDepth = frmPants.cmbHipDepth
        cmbHipShape = frmPants.cmbHipShape

        cmbLPocketHeight = frmPants.cmbLPocketHeight
        cmbPktDepth = frmPants.cmbPktDepth
        cmbPktOpen = frmPants.cmbPktOpen
        cmbPktBag = frmPants.cmbPktBag

        cmbFlare = frmPants.cmbFlare

        chkWildCut = frmPants.chkWildCut
        chkPantGusset = frmPants.chkPantGusset
        ' chkBeltLoops is bound only here.
        chkBeltLoops = frmPants.chkBeltLoops


        cmbFDartPosition = frmPants.cmbFDartPosition
        cmbBDartPosition = frmPants.cmbBDartPosition
        cmbSsMove = frmPants.cmbSsMove
        cmbPantHemMove = frmPants.cmbPantHemMove
        cmbCfDrop = frmPants.cmbCfDrop
        cmbCbDrop = frmPants.cmbCbDrop
        cmbSsDrop = frmPants.cmbSsDrop
        cmbFCrotchExt = frmPants.cmbFCrotchExt
        cmbBCrotchExt = frmPants.cmbBCrotchExt
        cmbLowWaist = frmPants.cmbLowWaist
        cmbWaistband = frmPants.cmbWaistband

        cmbHemCir = frmPants.cmbHemCir
        cmbKneeWidth = frmPants.cmbKneeWidth
        cmbKneeDepth = frmPants.cmbKneeDepth
        cmbPleatWidth = frmPants.cmbPleatWidth

        cmbLYokeDepth = frmPants.cmbLYokeDepth
        cmbPanelWidth = frmPants.cmbPanelWidth
        cmbFlare = frmPants.cmbFlare
        cmbCuffWidth = frmPants.cmbCuffWidth
        cmbRuffleWidth = frmPants.cmbFlounceWidth

        cmbWaistEase = frmPants.cmbWaistEase
        cmbHipEase = frmPants.cmbHipEase
        cmbCrotchEase = frmPants.cmbCrotchEase
        cmbSeams = frmPants.cmbSeams
        cmbFacings = frmPants.cmbFacings
        cmbHemWidth = frmPants.cmbHem

        CrotchCutBtns(1) = frmPants.optPantCut1
        CrotchCutBtns(2) = frmPants.optPantCut2
        CrotchCutBtns(3) = frmPants.optPantCut3

        BikiniStyleBtns(1) = frmPants.optBikiniStyle1
        BikiniStyleBtns(2) = frmPants.optBikiniStyle2
        BikiniStyleBtns(3) = frmPants.optBikiniStyle3

        PantLegStyleBtns(1) = frmPants.optLegCut1
        PantLegStyleBtns(2) = frmPants.optLegCut2
        PantLegStyleBtns(3) = frmPants.optLegCut3
        PantLegStyleBtns(4) = frmPants.optLegCut4
        PantLegStyleBtns(5) = frmPants.optLegCut5

        ' WaistBtns, slots 1 to 8, comes only from the pants form.
        WaistBtns(1) = frmPants.optWaist1
        WaistBtns(2) = frmPants.optWaist2
        WaistBtns(3) = frmPants.optWaist3
        WaistBtns(4) = frmPants.optWaist4
        WaistBtns(5) = frmPants.optWaist5
        WaistBtns(6) = frmPants.optWaist6
        WaistBtns(7) = frmPants.optWaist7
        WaistBtns(8) = frmPants.optWaist8


        ' Closure buttons on this form go to LClosureBtns, not to UClosureBtns, so the upper-body
        ' closure group is left as it was. Slots 0 to 9, 11 and 13 are filled after the button
        ' names, and slots 10 and 12 are never assigned here.
        LClosureBtns(0) = frmPants.optClosure0
        LClosureBtns(1) = frmPants.optClosure1
        LClosureBtns(2) = frmPants.optClosure2
        LClosureBtns(3) = frmPants.optClosure3
        LClosureBtns(4) = frmPants.optClosure4
        LClosureBtns(5) = frmPants.optClosure5
        LClosureBtns(6) = frmPants.optClosure6
        LClosureBtns(7) = frmPants.optClosure7
        LClosureBtns(8) = frmPants.optClosure8
        LClosureBtns(9) = frmPants.optClosure9
        LClosureBtns(11) = frmPants.optClosure11
        LClosureBtns(13) = frmPants.optClosure13

        ' LDartBtns, slots 1 and 2, is bound only by this loader.
        LDartBtns(1) = frmPants.optLDarts1
        LDartBtns(2) = frmPants.optLDarts2
        LPockets(0) = frmPants.optLPocket0
        LPockets(1) = frmPants.optLPocket1
        LPockets(2) = frmPants.optLPocket2
        LPockets(3) = frmPants.optLPocket3
        LPockets(4) = frmPants.optLPocket4
        LPockets(5) = frmPants.optLPocket5
        LPockets(6) = frmPants.optLPocket6
        LPockets(7) = frmPants.optLPocket7
        LPockets(8) = frmPants.optLPocket8
        LPockets(9) = frmPants.optLPocket9
        LPockets(10) = frmPants.optLPocket10

        FWaistDartBtns(0) = frmPants.optFWaistDarts0
        FWaistDartBtns(1) = frmPants.optFWaistDarts1
        FWaistDartBtns(2) = frmPants.optFWaistDarts2
        FWaistDartBtns(3) = frmPants.optFWaistDarts3

        ' This is the one loader that fills BWaistDartBtns from slot 0. The sloper and jumpsuit
        ' loaders start at slot 1.
        BWaistDartBtns(0) = frmPants.optBWaistDarts0
        BWaistDartBtns(1) = frmPants.optBWaistDarts1
        BWaistDartBtns(2) = frmPants.optBWaistDarts2
        BWaistDartBtns(3) = frmPants.optBWaistDarts3

        WaistFitBtns(1) = frmPants.optWaistFit1
        WaistFitBtns(2) = frmPants.optWaistFit2
        WaistFitBtns(3) = frmPants.optWaistFit3

        PantHemBtns(0) = frmPants.optHem0
        PantHemBtns(1) = frmPants.optHem1
        PantHemBtns(2) = frmPants.optHem2
        PantHemBtns(3) = frmPants.optHem3
        PantHemBtns(4) = frmPants.optHem4
        PantHemBtns(5) = frmPants.optHem5

        PantLengthBtns(1) = frmPants.optPantLength1
        PantLengthBtns(2) = frmPants.optPantLength2
        PantLengthBtns(3) = frmPants.optPantLength3
        PantLengthBtns(4) = frmPants.optPantLength4
        PantLengthBtns(5) = frmPants.optPantLength5

        cmbPocket(1) = frmPants.cmbPocket1
        cmbPocket(2) = frmPants.cmbPocket2
        cmbPocket(3) = frmPants.cmbPocket3
        cmbPocket(4) = frmPants.cmbPocket4
        cmbPocket(5) = frmPants.cmbPocket5
        cmbPocket(6) = frmPants.cmbPocket6
        cmbPocket(7) = frmPants.cmbPocket7
        cmbPocket(8) = frmPants.cmbPocket8

        cmbPocketWidth(1) = frmPants.cmbPktWidth1
        cmbPocketHeight(1) = frmPants.cmbPktHeight1
        cmbPocketWidth(2) = frmPants.cmbPktWidth2
        cmbPocketHeight(2) = frmPants.cmbPktHeight2
        cmbPocketWidth(3) = frmPants.cmbPktWidth3
        cmbPocketHeight(3) = frmPants.cmbPktHeight3
        cmbPocketWidth(4) = frmPants.cmbPktWidth4
        cmbPocketHeight(4) = frmPants.cmbPktHeight4
        cmbPocketWidth(5) = frmPants.cmbPktWidth5
        cmbPocketHeight(5) = frmPants.cmbPktHeight5
        cmbPocketWidth(6) = frmPants.cmbPktWidth6
        cmbPocketHeight(6) = frmPants.cmbPktHeight6
        cmbPocketWidth(7) = frmPants.cmbPktWidth7
        cmbPocketHeight(7) = frmPants.cmbPktHeight7
        cmbPocketWidth(8) = frmPants.cmbPktWidth8
        cmbPocketHeight(8) = frmPants.cmbPktHeight8

        ' Only the pant adjustment group is bound here, with its two reset buttons.
        seBPantUpDown = frmPants.seBPantUpDown
        seBPantLeftRight = frmPants.seBPantLeftRight
        seFPantUpDown = frmPants.seFPantUpDown
        seFPantLeftRight = frmPants.seFPantLeftRight
        btnFPantReset = frmPants.btnFPantReset
        btnBPantReset = frmPants.btnBPantReset
    End Sub

    ''' <summary>
    ''' Points the shared variables at the accessories form: the toolbar, the CAD controls,
    ''' rtfSummary, the size and opening combos, cmbSeams and two pocket slots. It leaves
    ''' rtfDimensions, rtfDefaults and every garment variable on whatever form last set them.
    ''' </summary>
    Friend Sub LoadAccessoriesControlArrays()
        lstMainStyles = frmAccessories.lstMainStyles
        chkSort = frmAccessories.chkSort

        'menu bar items from the listbox object
        tbHome = frmAccessories.tbHome
        tbCharts = frmAccessories.tbCharts
        tbDefaults = frmAccessories.tbDefaults
        tbSave = frmAccessories.tbSave
        tbPrint = frmAccessories.tbPrint
        tbGuideSheet = frmAccessories.tbGuideSheet
        tbSloper = frmAccessories.tbSloper
        tbHelp = frmAccessories.tbHelp
        tbZoomAll = frmAccessories.tbZoomAll
        tbZoomWin = frmAccessories.tbZoomWin
        tbFullScreen = frmAccessories.tbFullScreen
        tbEase = frmAccessories.tbEase
        tbDecimal = frmAccessories.tbDecimal

        CAD1 = frmAccessories.CAD1
        CAD2 = frmAccessories.CAD2
        CAD3 = frmAccessories.CAD3

        rtfSummary = frmAccessories.rtfSummary

        ' The accessory size combos go to A-prefixed variables, so cmbALength takes the form's
        ' cmbLength and so on. Binding this form therefore does not move cmbLength, which the
        ' shirt, jacket, jumpsuit and pants loaders use.
        cmbALength = frmAccessories.cmbLength
        cmbAWidth = frmAccessories.cmbWidth
        cmbADepth = frmAccessories.cmbDepth
        cmbAHeight = frmAccessories.cmbHeight
        cmbADiameter = frmAccessories.cmbDiameter
        cmbACircum = frmAccessories.cmbCircum

        ' cmbOpenHeight and cmbOpenWidth are assigned only by this loader.
        cmbOpenHeight = frmAccessories.cmbOpenHeight
        cmbOpenWidth = frmAccessories.cmbOpenWidth

        ' Every loader in this module assigns cmbSeams, so it always names the seam combo of the
        ' form loaded last.
        cmbSeams = frmAccessories.cmbSeams

        ' Only pocket slots 1 and 5 are bound, each with its width and height combos. Slots 2 to 4
        ' and 6 to 8 of cmbPocket, cmbPocketWidth and cmbPocketHeight keep the combos of the
        ' previous form, if any was loaded.
        cmbPocket(1) = frmAccessories.cmbPocket1
        cmbPocket(5) = frmAccessories.cmbPocket5

        cmbPocketHeight(1) = frmAccessories.cmbPktHeight1
        cmbPocketWidth(1) = frmAccessories.cmbPktWidth1
        cmbPocketHeight(5) = frmAccessories.cmbPktHeight5
        cmbPocketWidth(5) = frmAccessories.cmbPktWidth5

    End Sub
End Module
