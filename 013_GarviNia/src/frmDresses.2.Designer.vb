Partial Class frmDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim SlideFadeTransition8 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDresses))
        CType(Me.optFTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFTorsoDarts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFTorsoDarts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSleeve.SuspendLayout()
        CType(Me.GroupControl50, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl50.SuspendLayout()
        CType(Me.lstSleeveCuffs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl48.SuspendLayout()
        CType(Me.lstSleeveStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvCap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvCap.SuspendLayout()
        Me.XtraScrollableControl25.SuspendLayout()
        CType(Me.cmbSleeveGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveCapHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvSettings.SuspendLayout()
        Me.XtraScrollableControl24.SuspendLayout()
        CType(Me.cmbSleevePleatWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveHemWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveCuffLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvPlacket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvPlacket.SuspendLayout()
        Me.XtraScrollableControl23.SuspendLayout()
        CType(Me.optPlacket3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlacket0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlacket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlacket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvGodet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvGodet.SuspendLayout()
        Me.XtraScrollableControl21.SuspendLayout()
        CType(Me.optSleeveGodet3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveGodet2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveGodet1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvLength.SuspendLayout()
        Me.XtraScrollableControl19.SuspendLayout()
        CType(Me.chkDetachable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSlvLength4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSlvLength3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSlvLength2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSlvLength1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvHemShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvHemShape.SuspendLayout()
        Me.XtraScrollableControl18.SuspendLayout()
        CType(Me.optSleeveHemShape7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSleeveHemShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvUnderarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvUnderarm.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.optUnderarmSeam1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSleeveGusset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCollar.SuspendLayout()
        CType(Me.GroupControl49, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl49.SuspendLayout()
        CType(Me.lstCollarStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.optLapelShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLapelShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl18.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.optLapel3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLapel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLapel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCollarStyle.SuspendLayout()
        Me.XtraScrollableControl31.SuspendLayout()
        CType(Me.optCollarLine1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCollarLine3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCollarLine2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCollarSettings.SuspendLayout()
        Me.XtraScrollableControl30.SuspendLayout()
        CType(Me.cmbCollarBandHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeakDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNotchPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCollarBand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLapelAngle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLapelWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNotchAngle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNotchDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCollarSpread.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCollarPoints.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNotchWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarRoll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCollarRoll.SuspendLayout()
        Me.XtraScrollableControl29.SuspendLayout()
        CType(Me.optRollType4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRollType3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRollType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRollType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarShawlNotch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCollarShawlNotch.SuspendLayout()
        Me.XtraScrollableControl28.SuspendLayout()
        CType(Me.optShawlNotchType3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optShawlNotchType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optShawlNotchType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarNotch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCollarNotch.SuspendLayout()
        Me.XtraScrollableControl58.SuspendLayout()
        CType(Me.optNotchType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNotchType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPocket.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl61.SuspendLayout()
        CType(Me.cmbPktWidth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktHeight5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktWidth6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPocket5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl33.SuspendLayout()
        Me.XtraScrollableControl32.SuspendLayout()
        CType(Me.optLPocket11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLPocket0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSkirt.SuspendLayout()
        CType(Me.GroupControl24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl24.SuspendLayout()
        Me.XtraScrollableControl15.SuspendLayout()
        CType(Me.optCircle4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCircle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCircle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCircle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl52, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl52.SuspendLayout()
        CType(Me.lstSkirtStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        Me.XtraScrollableControl39.SuspendLayout()
        CType(Me.chkFKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl21.SuspendLayout()
        Me.XtraScrollableControl64.SuspendLayout()
        CType(Me.optFlounce5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFlounce4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFlounce3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFlounce2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFlounce1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        Me.XtraScrollableControl54.SuspendLayout()
        CType(Me.cmbKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSkirtGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNumPleats.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSkirtPleatWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlareDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl20.SuspendLayout()
        Me.XtraScrollableControl63.SuspendLayout()
        CType(Me.optWrapShape6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWrapShape5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWrapShape4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWrapShape3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWrapShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWrapShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.XtraScrollableControl11.SuspendLayout()
        CType(Me.optBWaistDarts0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl15.SuspendLayout()
        Me.XtraScrollableControl56.SuspendLayout()
        CType(Me.optFWaistDarts0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.XtraScrollableControl48.SuspendLayout()
        CType(Me.optInsetPleats2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optInsetPleats1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.XtraScrollableControl49.SuspendLayout()
        CType(Me.optTiers3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTiers2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTiers1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.XtraScrollableControl50.SuspendLayout()
        CType(Me.optGores2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGores1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        Me.XtraScrollableControl59.SuspendLayout()
        CType(Me.optSkirtLength5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtLength4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtLength3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtLength2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtLength1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl51.SuspendLayout()
        CType(Me.optSkirtYoke7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtYoke6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtYoke5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtYoke4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtYoke3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtYoke2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSkirtYoke1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHemSweep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHemSweep.SuspendLayout()
        Me.XtraScrollableControl13.SuspendLayout()
        CType(Me.optHemSweep3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemSweep2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemSweep1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        CType(Me.optHemShape8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPleats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPleats.SuspendLayout()
        Me.XtraScrollableControl76.SuspendLayout()
        CType(Me.chkShoulderPlacket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCbBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSFPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCfBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl38, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl38.SuspendLayout()
        Me.XtraScrollableControl37.SuspendLayout()
        CType(Me.cmbPleatWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFHemDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTrainLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl41.SuspendLayout()
        Me.XtraScrollableControl70.SuspendLayout()
        CType(Me.optHemShape9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl40.SuspendLayout()
        Me.XtraScrollableControl74.SuspendLayout()
        CType(Me.optGodetStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGodetStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGodetStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        Me.XtraScrollableControl75.SuspendLayout()
        CType(Me.optHem0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl13.SuspendLayout()
        Me.XtraScrollableControl53.SuspendLayout()
        CType(Me.optTrainHem3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrainHem2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrainHem1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl28.SuspendLayout()
        Me.XtraScrollableControl71.SuspendLayout()
        CType(Me.optTrainWaist3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrainWaist2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrainWaist1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl29.SuspendLayout()
        Me.XtraScrollableControl72.SuspendLayout()
        CType(Me.optTrain2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrain1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optTrain0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettings.SuspendLayout()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        Me.XtraScrollableControl41.SuspendLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl19.SuspendLayout()
        Me.XtraScrollableControl42.SuspendLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl27.SuspendLayout()
        Me.XtraScrollableControl69.SuspendLayout()
        CType(Me.cmbCbWaistDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfWaistDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl47, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl47.SuspendLayout()
        Me.XtraScrollableControl46.SuspendLayout()
        CType(Me.cmbBYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYokeGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl44.SuspendLayout()
        Me.XtraScrollableControl43.SuspendLayout()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl43.SuspendLayout()
        Me.XtraScrollableControl44.SuspendLayout()
        CType(Me.cmbHem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFacings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl45.SuspendLayout()
        Me.XtraScrollableControl47.SuspendLayout()
        CType(Me.cmbSideHipPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideWaistPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl42.SuspendLayout()
        Me.XtraScrollableControl60.SuspendLayout()
        CType(Me.cmbNeckSplit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl46.SuspendLayout()
        Me.XtraScrollableControl45.SuspendLayout()
        CType(Me.cmbZipperType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBlousing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabExtras.SuspendLayout()
        CType(Me.optFDarts18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optMidriffStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideDartPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYokeSeam5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYokeSeam3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optStyleline4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFDartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBDartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWaistFit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodLength0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPatterns.SuspendLayout()
        Me.tabPatt.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDefaults.SuspendLayout()
        Me.tabDimensions.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(647, 20)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(947, 750)
        Me.tabAll.TabIndex = 20
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabDarts, Me.tabSleeve, Me.tabCollar, Me.tabPocket, Me.tabSkirt, Me.tabDetails, Me.tabSettings, Me.tabExtras})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = SlideFadeTransition8
        '
        'tabStyle
        '
        Me.tabStyle.AutoScroll = True
        Me.tabStyle.Controls.Add(Me.grpBNeck)
        Me.tabStyle.Controls.Add(Me.GroupControl34)
        Me.tabStyle.Controls.Add(Me.GroupControl22)
        Me.tabStyle.Controls.Add(Me.grpYokes)
        Me.tabStyle.Controls.Add(Me.grpBClosure)
        Me.tabStyle.Controls.Add(Me.grpUClosure)
        Me.tabStyle.Controls.Add(Me.grpSideseam)
        Me.tabStyle.Controls.Add(Me.GroupControl23)
        Me.tabStyle.Controls.Add(Me.GroupControl9)
        Me.tabStyle.Controls.Add(Me.GroupControl26)
        Me.tabStyle.Controls.Add(Me.GroupControl25)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(945, 706)
        Me.tabStyle.Text = "Style"
        '
        'grpBNeck
        '
        Me.grpBNeck.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.grpBNeck.Appearance.Options.UseFont = True
        Me.grpBNeck.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBNeck.AppearanceCaption.Options.UseFont = True
        Me.grpBNeck.Controls.Add(Me.lstBNeckStyles)
        Me.grpBNeck.Location = New System.Drawing.Point(388, 6)
        Me.grpBNeck.Name = "grpBNeck"
        Me.grpBNeck.Size = New System.Drawing.Size(160, 682)
        Me.grpBNeck.TabIndex = 367
        Me.grpBNeck.Text = "Back Neck"
        '
        'lstBNeckStyles
        '
        Me.lstBNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBNeckStyles.Appearance.Options.UseFont = True
        Me.lstBNeckStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstBNeckStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstBNeckStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstBNeckStyles.AppearanceSelected.Options.UseFont = True
        Me.lstBNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBNeckStyles.ImageList = Me.imgStyles
        Me.lstBNeckStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstBNeckStyles.Name = "lstBNeckStyles"
        Me.lstBNeckStyles.Size = New System.Drawing.Size(156, 657)
        Me.lstBNeckStyles.TabIndex = 361
        '
        'imgStyles
        '
        Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStyles.Images.SetKeyName(0, "b1.png")
        Me.imgStyles.Images.SetKeyName(1, "b2.png")
        Me.imgStyles.Images.SetKeyName(2, "b3.png")
        Me.imgStyles.Images.SetKeyName(3, "b4.png")
        Me.imgStyles.Images.SetKeyName(4, "b5.png")
        Me.imgStyles.Images.SetKeyName(5, "b6.png")
        Me.imgStyles.Images.SetKeyName(6, "b7.png")
        Me.imgStyles.Images.SetKeyName(7, "b8.png")
        Me.imgStyles.Images.SetKeyName(8, "b9.png")
        Me.imgStyles.Images.SetKeyName(9, "b10.png")
        '
        'GroupControl34
        '
        Me.GroupControl34.Appearance.Options.UseFont = True
        Me.GroupControl34.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl34.AppearanceCaption.Options.UseFont = True
        Me.GroupControl34.Controls.Add(Me.lstFNeckStyles)
        Me.GroupControl34.Location = New System.Drawing.Point(190, 6)
        Me.GroupControl34.Name = "GroupControl34"
        Me.GroupControl34.Size = New System.Drawing.Size(185, 682)
        Me.GroupControl34.TabIndex = 364
        Me.GroupControl34.Text = "Front Neck"
        '
        'lstFNeckStyles
        '
        Me.lstFNeckStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstFNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFNeckStyles.Appearance.Options.UseBackColor = True
        Me.lstFNeckStyles.Appearance.Options.UseFont = True
        Me.lstFNeckStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstFNeckStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstFNeckStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstFNeckStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstFNeckStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstFNeckStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstFNeckStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstFNeckStyles.AppearanceSelected.Options.UseFont = True
        Me.lstFNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFNeckStyles.ImageList = Me.imgStyles
        Me.lstFNeckStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstFNeckStyles.Name = "lstFNeckStyles"
        Me.lstFNeckStyles.Size = New System.Drawing.Size(181, 657)
        Me.lstFNeckStyles.TabIndex = 361
        '
        'GroupControl22
        '
        Me.GroupControl22.Appearance.Options.UseFont = True
        Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl22.AppearanceCaption.Options.UseFont = True
        Me.GroupControl22.Controls.Add(Me.lstMainStyles)
        Me.GroupControl22.Location = New System.Drawing.Point(15, 6)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(164, 682)
        Me.GroupControl22.TabIndex = 363
        Me.GroupControl22.Text = "Style"
        '
        'lstMainStyles
        '
        Me.lstMainStyles.Appearance.BackColor = System.Drawing.Color.White
        Me.lstMainStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMainStyles.Appearance.Options.UseBackColor = True
        Me.lstMainStyles.Appearance.Options.UseFont = True
        Me.lstMainStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
        Me.lstMainStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstMainStyles.AppearanceHighlight.Options.UseBackColor = True
        Me.lstMainStyles.AppearanceHighlight.Options.UseFont = True
        Me.lstMainStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
        Me.lstMainStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstMainStyles.AppearanceSelected.Options.UseBackColor = True
        Me.lstMainStyles.AppearanceSelected.Options.UseFont = True
        Me.lstMainStyles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMainStyles.ImageList = Me.imgStyles
        Me.lstMainStyles.Location = New System.Drawing.Point(2, 23)
        Me.lstMainStyles.Name = "lstMainStyles"
        Me.lstMainStyles.Size = New System.Drawing.Size(160, 657)
        Me.lstMainStyles.TabIndex = 361
        '
        'grpYokes
        '
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl8)
        Me.grpYokes.Location = New System.Drawing.Point(742, 12)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(157, 275)
        Me.grpYokes.TabIndex = 68
        Me.grpYokes.Text = "Yoke"
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.LabelControl62)
        Me.XtraScrollableControl8.Controls.Add(Me.chkFYoke)
        Me.XtraScrollableControl8.Controls.Add(Me.optYokeSeam4)
        Me.XtraScrollableControl8.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl8.Controls.Add(Me.chkBYoke)
        Me.XtraScrollableControl8.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl8.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl8.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl8.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl8.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(153, 250)
        Me.XtraScrollableControl8.TabIndex = 12
        '
        'LabelControl62
        '
        Me.LabelControl62.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl62.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl62.Appearance.Options.UseBackColor = True
        Me.LabelControl62.Appearance.Options.UseFont = True
        Me.LabelControl62.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl62.Location = New System.Drawing.Point(11, 66)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(80, 2)
        Me.LabelControl62.TabIndex = 26
        '
        'chkFYoke
        '
        Me.chkFYoke.Enabled = False
        Me.chkFYoke.Location = New System.Drawing.Point(10, 13)
        Me.chkFYoke.Name = "chkFYoke"
        Me.chkFYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFYoke.Properties.Appearance.Options.UseFont = True
        Me.chkFYoke.Properties.Caption = "Front Yoke"
        Me.chkFYoke.Size = New System.Drawing.Size(102, 20)
        Me.chkFYoke.TabIndex = 8
        '
        'optYokeSeam4
        '
        Me.optYokeSeam4.Enabled = False
        Me.optYokeSeam4.Location = New System.Drawing.Point(13, 126)
        Me.optYokeSeam4.Name = "optYokeSeam4"
        Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam4.Properties.Caption = "Neckline"
        Me.optYokeSeam4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam4.Properties.RadioGroupIndex = 2
        Me.optYokeSeam4.Size = New System.Drawing.Size(100, 20)
        Me.optYokeSeam4.TabIndex = 22
        Me.optYokeSeam4.TabStop = False
        Me.optYokeSeam4.Tag = "4"
        '
        'optYokeSeam2
        '
        Me.optYokeSeam2.Enabled = False
        Me.optYokeSeam2.Location = New System.Drawing.Point(12, 100)
        Me.optYokeSeam2.Name = "optYokeSeam2"
        Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
        Me.optYokeSeam2.Properties.Caption = "Shoulder"
        Me.optYokeSeam2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeSeam2.Properties.RadioGroupIndex = 2
        Me.optYokeSeam2.Size = New System.Drawing.Size(100, 20)
        Me.optYokeSeam2.TabIndex = 21
        Me.optYokeSeam2.TabStop = False
        Me.optYokeSeam2.Tag = "2"
        '
        'chkBYoke
        '
        Me.chkBYoke.Enabled = False
        Me.chkBYoke.Location = New System.Drawing.Point(10, 38)
        Me.chkBYoke.Name = "chkBYoke"
        Me.chkBYoke.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBYoke.Properties.Appearance.Options.UseFont = True
        Me.chkBYoke.Properties.Caption = "Back Yoke"
        Me.chkBYoke.Size = New System.Drawing.Size(102, 20)
        Me.chkBYoke.TabIndex = 19
        '
        'optYokeStyle2
        '
        Me.optYokeStyle2.Enabled = False
        Me.optYokeStyle2.Location = New System.Drawing.Point(12, 193)
        Me.optYokeStyle2.Name = "optYokeStyle2"
        Me.optYokeStyle2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYokeStyle2.Properties.Appearance.Options.UseFont = True
        Me.optYokeStyle2.Properties.Caption = "Curved"
        Me.optYokeStyle2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optYokeStyle2.Properties.RadioGroupIndex = 1
        Me.optYokeStyle2.Size = New System.Drawing.Size(89, 20)
        Me.optYokeStyle2.TabIndex = 24
        Me.optYokeStyle2.TabStop = False
        Me.optYokeStyle2.Tag = "2"
        '
        'optYokeStyle3
        '
        Me.optYokeStyle3.Enabled = False
        Me.optYokeStyle3.Location = New System.Drawing.Point(12, 218)
        Me.optYokeStyle3.Name = "optYokeStyle3"
    End Sub
End Class
