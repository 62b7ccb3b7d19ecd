Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim TabImageTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        CType(Me.optPlacket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPlacket0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.XtraScrollableControl14.SuspendLayout()
        CType(Me.chkSleeveGusset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnderarmSeam1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCollar.SuspendLayout()
        CType(Me.GroupControl29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl29.SuspendLayout()
        CType(Me.lstCollarStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl19.SuspendLayout()
        Me.XtraScrollableControl10.SuspendLayout()
        CType(Me.optLapelShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLapelShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl20.SuspendLayout()
        Me.XtraScrollableControl22.SuspendLayout()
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
        Me.XtraScrollableControl61.SuspendLayout()
        CType(Me.optNotchType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNotchType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPocket.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.XtraScrollableControl33.SuspendLayout()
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
        Me.tabPants.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        Me.XtraScrollableControl51.SuspendLayout()
        CType(Me.optBWaistDarts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl15.SuspendLayout()
        Me.XtraScrollableControl52.SuspendLayout()
        CType(Me.optFWaistDarts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.XtraScrollableControl60.SuspendLayout()
        CType(Me.chkPantGusset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantCut3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantCut2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantCut1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        Me.XtraScrollableControl38.SuspendLayout()
        CType(Me.optHem14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHem1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl13.SuspendLayout()
        CType(Me.cmbCuffWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        Me.XtraScrollableControl59.SuspendLayout()
        CType(Me.optPantLength5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantLength4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantLength3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantLength2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPantLength1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpLegCut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLegCut1.SuspendLayout()
        Me.grpLegCut.SuspendLayout()
        CType(Me.optLegCut5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLegCut4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLegCut3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLegCut2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLegCut1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.XtraScrollableControl37.SuspendLayout()
        CType(Me.optPStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPStyle4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optPStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl40.SuspendLayout()
        Me.XtraScrollableControl39.SuspendLayout()
        CType(Me.optGodetStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGodetStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optGodetStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl49.SuspendLayout()
        CType(Me.cmbPantHemMove.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKneeWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHemCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipShape.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettings.SuspendLayout()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        Me.XtraScrollableControl41.SuspendLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        Me.XtraScrollableControl48.SuspendLayout()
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
        CType(Me.cmbCrotchEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl43.SuspendLayout()
        Me.XtraScrollableControl42.SuspendLayout()
        CType(Me.cmbHem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFacings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl45.SuspendLayout()
        Me.XtraScrollableControl44.SuspendLayout()
        CType(Me.cmbSideHipPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideWaistPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl46.SuspendLayout()
        Me.XtraScrollableControl45.SuspendLayout()
        CType(Me.cmbZipperType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBlousing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl42.SuspendLayout()
        Me.XtraScrollableControl47.SuspendLayout()
        CType(Me.cmbNeckSplit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.grpUYoke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUYoke.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl24.SuspendLayout()
        Me.XtraScrollableControl50.SuspendLayout()
        CType(Me.seBPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBPantUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFPantUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideDartPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFDartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlareDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBDartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCbBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBWaistStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFWaistStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCfBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYokeSeam5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optWaistFit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYokeSeam3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWildCut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBClosure4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClosure4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShoulderPlacket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFDarts15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodLength4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optStyleline4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optHemShape9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.XtraScrollableControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabAll.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(649, 20)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(893, 750)
        Me.tabAll.TabIndex = 20
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabDarts, Me.tabSleeve, Me.tabCollar, Me.tabPocket, Me.tabPants, Me.tabSettings, Me.XtraTabPage1})
        Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabAll.Transition.TransitionType = TabImageTransition1
        '
        'tabStyle
        '
        Me.tabStyle.AutoScroll = True
        Me.tabStyle.Controls.Add(Me.grpBNecks)
        Me.tabStyle.Controls.Add(Me.GroupControl21)
        Me.tabStyle.Controls.Add(Me.optBClosure2)
        Me.tabStyle.Controls.Add(Me.GroupControl22)
        Me.tabStyle.Controls.Add(Me.GroupControl7)
        Me.tabStyle.Controls.Add(Me.grpBClosure)
        Me.tabStyle.Controls.Add(Me.grpYokes)
        Me.tabStyle.Controls.Add(Me.grpUClosure)
        Me.tabStyle.Controls.Add(Me.GroupControl8)
        Me.tabStyle.Controls.Add(Me.GroupControl23)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(891, 704)
        Me.tabStyle.Text = "Style"
        '
        'grpBNecks
        '
        Me.grpBNecks.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.grpBNecks.Appearance.Options.UseFont = True
        Me.grpBNecks.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBNecks.AppearanceCaption.Options.UseFont = True
        Me.grpBNecks.Controls.Add(Me.lstBNeckStyles)
        Me.grpBNecks.Location = New System.Drawing.Point(369, 6)
        Me.grpBNecks.Name = "grpBNecks"
        Me.grpBNecks.Size = New System.Drawing.Size(160, 680)
        Me.grpBNecks.TabIndex = 368
        Me.grpBNecks.Text = "Back Neck"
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
        Me.lstBNeckStyles.Size = New System.Drawing.Size(156, 655)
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
        'GroupControl21
        '
        Me.GroupControl21.Appearance.Options.UseFont = True
        Me.GroupControl21.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl21.AppearanceCaption.Options.UseFont = True
        Me.GroupControl21.Controls.Add(Me.lstFNeckStyles)
        Me.GroupControl21.Location = New System.Drawing.Point(175, 6)
        Me.GroupControl21.Name = "GroupControl21"
        Me.GroupControl21.Size = New System.Drawing.Size(185, 680)
        Me.GroupControl21.TabIndex = 365
        Me.GroupControl21.Text = "Front Neck"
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
        Me.lstFNeckStyles.Size = New System.Drawing.Size(181, 655)
        Me.lstFNeckStyles.TabIndex = 361
        '
        'optBClosure2
        '
        Me.optBClosure2.Location = New System.Drawing.Point(734, 450)
        Me.optBClosure2.Name = "optBClosure2"
        Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure2.Properties.Appearance.Options.UseFont = True
        Me.optBClosure2.Properties.Caption = "Back Gusset"
        Me.optBClosure2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBClosure2.Properties.RadioGroupIndex = 1
        Me.optBClosure2.Size = New System.Drawing.Size(126, 20)
        Me.optBClosure2.TabIndex = 0
        Me.optBClosure2.TabStop = False
        Me.optBClosure2.Tag = "2"
        Me.optBClosure2.Visible = False
        '
        'GroupControl22
        '
        Me.GroupControl22.Appearance.Options.UseFont = True
        Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl22.AppearanceCaption.Options.UseFont = True
        Me.GroupControl22.Controls.Add(Me.lstMainStyles)
        Me.GroupControl22.Location = New System.Drawing.Point(14, 6)
        Me.GroupControl22.Name = "GroupControl22"
        Me.GroupControl22.Size = New System.Drawing.Size(146, 680)
        Me.GroupControl22.TabIndex = 364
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
        Me.lstMainStyles.Size = New System.Drawing.Size(142, 655)
        Me.lstMainStyles.TabIndex = 361
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.XtraScrollableControl27)
        Me.GroupControl7.Location = New System.Drawing.Point(544, 502)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(166, 89)
        Me.GroupControl7.TabIndex = 70
        Me.GroupControl7.Text = "Waist Fit"
        '
        'XtraScrollableControl27
        '
        Me.XtraScrollableControl27.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl27.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl27.Controls.Add(Me.optWaistFit2)
        Me.XtraScrollableControl27.Controls.Add(Me.optWaistFit1)
        Me.XtraScrollableControl27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl27.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl27.Name = "XtraScrollableControl27"
        Me.XtraScrollableControl27.Size = New System.Drawing.Size(162, 64)
        Me.XtraScrollableControl27.TabIndex = 0
        '
        'optWaistFit2
        '
        Me.optWaistFit2.Location = New System.Drawing.Point(7, 32)
        Me.optWaistFit2.Name = "optWaistFit2"
        Me.optWaistFit2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit2.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit2.Properties.Caption = "Unfitted"
        Me.optWaistFit2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit2.Properties.RadioGroupIndex = 1
        Me.optWaistFit2.Size = New System.Drawing.Size(83, 20)
        Me.optWaistFit2.TabIndex = 1
        Me.optWaistFit2.TabStop = False
        Me.optWaistFit2.Tag = "2"
        '
        'optWaistFit1
        '
        Me.optWaistFit1.EditValue = True
        Me.optWaistFit1.Location = New System.Drawing.Point(7, 5)
        Me.optWaistFit1.Name = "optWaistFit1"
        Me.optWaistFit1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWaistFit1.Properties.Appearance.Options.UseFont = True
        Me.optWaistFit1.Properties.Caption = "Fitted"
        Me.optWaistFit1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optWaistFit1.Properties.RadioGroupIndex = 1
        Me.optWaistFit1.Size = New System.Drawing.Size(85, 20)
        Me.optWaistFit1.TabIndex = 0
        Me.optWaistFit1.Tag = "1"
        '
        'grpBClosure
        '
        Me.grpBClosure.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBClosure.Appearance.Options.UseBackColor = True
        Me.grpBClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBClosure.AppearanceCaption.Options.UseFont = True
        Me.grpBClosure.Controls.Add(Me.XtraScrollableControl3)
        Me.grpBClosure.Location = New System.Drawing.Point(544, 202)
        Me.grpBClosure.Name = "grpBClosure"
        Me.grpBClosure.Size = New System.Drawing.Size(166, 130)
        Me.grpBClosure.TabIndex = 68
        Me.grpBClosure.Text = "Back Closure"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure0)
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure3)
        Me.XtraScrollableControl3.Controls.Add(Me.optBClosure1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(162, 105)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'optBClosure0
        '
        Me.optBClosure0.EditValue = True
        Me.optBClosure0.Location = New System.Drawing.Point(8, 9)
        Me.optBClosure0.Name = "optBClosure0"
        Me.optBClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure0.Properties.Appearance.Options.UseFont = True
        Me.optBClosure0.Properties.Caption = "No Closure"
        Me.optBClosure0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBClosure0.Properties.RadioGroupIndex = 1
        Me.optBClosure0.Size = New System.Drawing.Size(128, 20)
        Me.optBClosure0.TabIndex = 1
        Me.optBClosure0.Tag = "0"
        '
        'optBClosure3
        '
        Me.optBClosure3.Location = New System.Drawing.Point(8, 64)
        Me.optBClosure3.Name = "optBClosure3"
        Me.optBClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure3.Properties.Appearance.Options.UseFont = True
        Me.optBClosure3.Properties.Caption = "Back Placket"
        Me.optBClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBClosure3.Properties.RadioGroupIndex = 1
        Me.optBClosure3.Size = New System.Drawing.Size(126, 20)
        Me.optBClosure3.TabIndex = 0
        Me.optBClosure3.TabStop = False
        Me.optBClosure3.Tag = "3"
        '
        'optBClosure1
        '
        Me.optBClosure1.Location = New System.Drawing.Point(8, 36)
        Me.optBClosure1.Name = "optBClosure1"
        Me.optBClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBClosure1.Properties.Appearance.Options.UseFont = True
        Me.optBClosure1.Properties.Caption = "Back Zipper"
        Me.optBClosure1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optBClosure1.Properties.RadioGroupIndex = 1
        Me.optBClosure1.Size = New System.Drawing.Size(126, 20)
        Me.optBClosure1.TabIndex = 0
        Me.optBClosure1.TabStop = False
        Me.optBClosure1.Tag = "1"
        '
        'grpYokes
        '
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl4)
        Me.grpYokes.Location = New System.Drawing.Point(722, 6)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(140, 280)
        Me.grpYokes.TabIndex = 67
        Me.grpYokes.Text = "Yoke"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl90)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl101)
        Me.XtraScrollableControl4.Controls.Add(Me.optYokeStyle3)
        Me.XtraScrollableControl4.Controls.Add(Me.optYokeSeam4)
        Me.XtraScrollableControl4.Controls.Add(Me.optYokeSeam2)
        Me.XtraScrollableControl4.Controls.Add(Me.optYokeStyle2)
        Me.XtraScrollableControl4.Controls.Add(Me.optYokeSeam1)
        Me.XtraScrollableControl4.Controls.Add(Me.optYokeStyle1)
        Me.XtraScrollableControl4.Controls.Add(Me.chkBYoke)
        Me.XtraScrollableControl4.Controls.Add(Me.chkFYoke)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(136, 255)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'LabelControl90
        '
        Me.LabelControl90.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl90.Appearance.Options.UseBackColor = True
        Me.LabelControl90.Appearance.Options.UseFont = True
        Me.LabelControl90.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl90.Location = New System.Drawing.Point(11, 59)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(80, 2)
        Me.LabelControl90.TabIndex = 26
        '
        'LabelControl101
        '
        Me.LabelControl101.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl101.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl101.Appearance.Options.UseBackColor = True
        Me.LabelControl101.Appearance.Options.UseFont = True
        Me.LabelControl101.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LabelControl101.Location = New System.Drawing.Point(10, 156)
    End Sub

End Class
