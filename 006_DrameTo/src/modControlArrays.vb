' Points the program's shared control variables and control arrays at the controls of one sloper
' form, so code elsewhere can drive whichever form is in use through one set of names. There are
' three loaders, one each for frmWSlopers, frmMSlopers and frmCSlopers, and each one only assigns
' existing form controls to those shared names. The three fill overlapping but unequal sets of
' variables and array slots. A slot that a loader does not assign keeps whatever reference an
' earlier loader left in it, so the loader for the form in use has to run before the shared names
' are relied on. Any exception stops the assignments at that point and is passed to GeneralError
' with the loader's name.
Option Strict On
Option Explicit On
Option Infer Off

Module modControlArrays
  ''' <summary>
  ''' Binds the shared names to frmWSlopers. Besides the controls all three loaders bind, it alone
  ''' fills BraCupShapeBtns and the bust cup, side waist, side hip, dart point and dart override
  ''' lists. It fills StyleBtns only in slots 1 to 4 and WaistFitBtns in all of slots 1 to 3.
  ''' </summary>
  Friend Sub LoadWSloperControlArrays()
    Try
      '---cameo controls---
      CAD1 = frmWSlopers.CAD1
      ' CAD1, CAD2 and CAD3 are rebound to this form's cameo controls, so code that works through
      ' the shared CAD names afterwards acts on frmWSlopers and not on a form loaded earlier.
      CAD2 = frmWSlopers.CAD2
      CAD3 = frmWSlopers.CAD3 'array of cameo controls stacked on top of each other
      ' The summary box is shared the same way: text written through rtfSummary goes to the box of
      ' whichever form was assigned last.
      rtfSummary = frmWSlopers.rtfSummary

      '--- Shared Sideleg Control Arrays ---

      'spin buttons for balance and alignment
      seBArmUpDown = frmWSlopers.seBArmUpDown
      seBArmLeftRight = frmWSlopers.seBArmLeftRight
      seFArmUpDown = frmWSlopers.seFArmUpDown
      seFArmLeftRight = frmWSlopers.seFArmLeftRight
      btnFArmReset = frmWSlopers.btnFArmReset
      btnBArmReset = frmWSlopers.btnBArmReset
      ' Each loader binds this whole set of twelve arm and pant spin and reset controls, so none
      ' of them is left pointing at another form.
      seBPantUpDown = frmWSlopers.seBPantUpDown
      seBPantLeftRight = frmWSlopers.seBPantLeftRight
      seFPantUpDown = frmWSlopers.seFPantUpDown
      seFPantLeftRight = frmWSlopers.seFPantLeftRight
      btnFPantReset = frmWSlopers.btnFPantReset
      btnBPantReset = frmWSlopers.btnBPantReset

      'popup list variables
      cmbLength = frmWSlopers.cmbLength
      cmbInseamLength = frmWSlopers.cmbInseamLength
      cmbStretch = frmWSlopers.cmbStretch
      cmbChestEase = frmWSlopers.cmbChestEase
      cmbWaistEase = frmWSlopers.cmbWaistEase
      cmbHipEase = frmWSlopers.cmbHipEase
      cmbCrotchEase = frmWSlopers.cmbCrotchEase
      cmbShoulderLength = frmWSlopers.cmbShoulderLength
      cmbShoulderPoint = frmWSlopers.cmbShoulderPoint
      cmbShoulderHeight = frmWSlopers.cmbShoulderHeight
      cmbSideArmPoint = frmWSlopers.cmbSideArmPoint
      cmbSideWaistPoint = frmWSlopers.cmbSideWaistPoint
      cmbSideHipPoint = frmWSlopers.cmbSideHipPoint
      cmbArmhole = frmWSlopers.cmbArmhole
      cmbBustCupAdj = frmWSlopers.cmbBustCupAdj
      ' The shared variable ends in Len while the form control is named cmbBShoulderDart. The M
      ' loader pairs them the same way, but the C loader does not bind this list, so after it runs
      ' the list still refers to an earlier form's control.
      cmbBShoulderDartLen = frmWSlopers.cmbBShoulderDart
      cmbDartPtHorz = frmWSlopers.cmbDartPtHorz
      cmbDartPtVert = frmWSlopers.cmbDartPtVert
      cmbSeams = frmWSlopers.cmbSeams
      cmbCrotchWidth = frmWSlopers.cmbCrotchWidth
      cmbDartOverride = frmWSlopers.cmbDartOverride
      cmbFNeckDepth = frmWSlopers.cmbFNeckDepth
      cmbBNeckDepth = frmWSlopers.cmbBNeckDepth
      cmbNeckPoint = frmWSlopers.cmbNeckPoint
      cmbNeckWidth = frmWSlopers.cmbNeckWidth
      cmbSsMove = frmWSlopers.cmbSsMove
      cmbCfDrop = frmWSlopers.cmbCfDrop
      cmbCbDrop = frmWSlopers.cmbCbDrop
      cmbSsDrop = frmWSlopers.cmbSsDrop
      cmbHipDepth = frmWSlopers.cmbHipDepth
      cmbHipShape = frmWSlopers.cmbHipShape
      cmbFCrotchExt = frmWSlopers.cmbFCrotchExt
      cmbBCrotchExt = frmWSlopers.cmbBCrotchExt
      cmbLowWaist = frmWSlopers.cmbLowWaist
      cmbPantHemMove = frmWSlopers.cmbPantHemMove

      'bra cup shape buttons
      BraCupShapeBtns(0) = frmWSlopers.optBraShape0
      ' Only this loader fills BraCupShapeBtns, and it starts at slot 0. After another loader
      ' runs, these slots still point at frmWSlopers controls.
      BraCupShapeBtns(1) = frmWSlopers.optBraShape1
      BraCupShapeBtns(2) = frmWSlopers.optBraShape2
      BraCupShapeBtns(3) = frmWSlopers.optBraShape3
      BraCupShapeBtns(4) = frmWSlopers.optBraShape4

      '-- vest and Garment style radio buttons
      StyleBtns(1) = frmWSlopers.optStyle1
      ' Slots 5 and 6 are not assigned here, so if the M or C loader ran earlier, those slots keep
      ' that form's buttons.
      StyleBtns(2) = frmWSlopers.optStyle2
      StyleBtns(3) = frmWSlopers.optStyle3
      StyleBtns(4) = frmWSlopers.optStyle4

      LeotardLegStyleBtns(1) = frmWSlopers.optLeotardLeg1
      LeotardLegStyleBtns(2) = frmWSlopers.optLeotardLeg2
      LeotardLegStyleBtns(3) = frmWSlopers.optLeotardLeg3
      LeotardLegStyleBtns(4) = frmWSlopers.optLeotardLeg4

      ' waist and dart controls
      WaistFitBtns(1) = frmWSlopers.optWaistFit1
      ' All three waist fit slots are set here, while the M and C loaders set only slots 1 and 3.
      WaistFitBtns(2) = frmWSlopers.optWaistFit2
      WaistFitBtns(3) = frmWSlopers.optWaistFit3
      ' Each loader binds chkWildCut, so the shared check box follows the most recently loaded
      ' form.
      chkWildCut = frmWSlopers.chkWildCut

      ' Front waist dart slots start at 1 here. Only the M loader also fills slot 0, which keeps
      ' its earlier value after this loader runs.
      FWaistDartBtns(1) = frmWSlopers.optFWaistDarts1
      FWaistDartBtns(2) = frmWSlopers.optFWaistDarts2
      FWaistDartBtns(3) = frmWSlopers.optFWaistDarts3
      BWaistDartBtns(1) = frmWSlopers.optBWaistDarts1
      BWaistDartBtns(2) = frmWSlopers.optBWaistDarts2
      BWaistDartBtns(3) = frmWSlopers.optBWaistDarts3

      '--- WSlopers Version Control Arrays ---

      ' spin buttons for balance and alignment
      seBArmUpDown = frmWSlopers.seBArmUpDown
      seBArmLeftRight = frmWSlopers.seBArmLeftRight
      seFArmUpDown = frmWSlopers.seFArmUpDown
      seFArmLeftRight = frmWSlopers.seFArmLeftRight
      btnFArmReset = frmWSlopers.btnFArmReset
      btnBArmReset = frmWSlopers.btnBArmReset
      seBPantUpDown = frmWSlopers.seBPantUpDown
      seBPantLeftRight = frmWSlopers.seBPantLeftRight
      seFPantUpDown = frmWSlopers.seFPantUpDown
      seFPantLeftRight = frmWSlopers.seFPantLeftRight
      btnFPantReset = frmWSlopers.btnFPantReset
      btnBPantReset = frmWSlopers.btnBPantReset

      'dart position and length
      cmbFDartPosition = frmWSlopers.cmbFDartPosition
      ' This form supplies all six dart lists: both positions and the FU, BU, FL and BL lengths.
      ' The C loader binds only the positions and the FL and BL pair.
      cmbBDartPosition = frmWSlopers.cmbBDartPosition
      cmbFUDartLength = frmWSlopers.cmbFUDartLength
      cmbBUDartLength = frmWSlopers.cmbBUDartLength
      cmbFLDartLength = frmWSlopers.cmbFLDartLength
      cmbBLDartLength = frmWSlopers.cmbBLDartLength
    Catch ex As Exception
      ' GetCurrentMethod returns this Sub, so GeneralError receives the name
      ' LoadWSloperControlArrays. Assignments made before the failure stay in place and the rest
      ' are skipped.
      Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
      GeneralError(strProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Binds the shared names to frmMSlopers. Compared with the W loader it adds cmbDartWidth,
  ''' cmbTummyAdj, StyleBtns slots 5 and 6 and FWaistDartBtns slot 0. It leaves out the bra cup
  ''' buttons, WaistFitBtns slot 2 and the lists only the W form has.
  ''' </summary>
  Friend Sub LoadMSloperControlArrays()
    Try
      '---cameo controls---
      CAD1 = frmMSlopers.CAD1
      CAD2 = frmMSlopers.CAD2
      CAD3 = frmMSlopers.CAD3 'array of cameo controls stacked on top of each other
      rtfSummary = frmMSlopers.rtfSummary

      '--- Shared Sideleg ---

      'spin buttons for balance and alignment
      seBArmUpDown = frmMSlopers.seBArmUpDown
      seBArmLeftRight = frmMSlopers.seBArmLeftRight
      seFArmUpDown = frmMSlopers.seFArmUpDown
      seFArmLeftRight = frmMSlopers.seFArmLeftRight
      btnFArmReset = frmMSlopers.btnFArmReset
      btnBArmReset = frmMSlopers.btnBArmReset
      seBPantUpDown = frmMSlopers.seBPantUpDown
      seBPantLeftRight = frmMSlopers.seBPantLeftRight
      seFPantUpDown = frmMSlopers.seFPantUpDown
      seFPantLeftRight = frmMSlopers.seFPantLeftRight
      btnFPantReset = frmMSlopers.btnFPantReset
      btnBPantReset = frmMSlopers.btnBPantReset

      'popup list variables
      cmbLength = frmMSlopers.cmbLength
      cmbInseamLength = frmMSlopers.cmbInseamLength
      cmbDartWidth = frmMSlopers.cmbDartWidth
      cmbPantHemMove = frmMSlopers.cmbPantHemMove
      cmbStretch = frmMSlopers.cmbStretch
      cmbChestEase = frmMSlopers.cmbChestEase
      cmbWaistEase = frmMSlopers.cmbWaistEase
      cmbHipEase = frmMSlopers.cmbHipEase
      cmbCrotchEase = frmMSlopers.cmbCrotchEase
      cmbShoulderLength = frmMSlopers.cmbShoulderLength
      cmbShoulderPoint = frmMSlopers.cmbShoulderPoint
      cmbShoulderHeight = frmMSlopers.cmbShoulderHeight
      cmbSideArmPoint = frmMSlopers.cmbSideArmPoint
      cmbBShoulderDartLen = frmMSlopers.cmbBShoulderDart
      cmbArmhole = frmMSlopers.cmbArmhole
      cmbSeams = frmMSlopers.cmbSeams
      cmbCrotchWidth = frmMSlopers.cmbCrotchWidth
      ' cmbTummyAdj is bound only by this loader.
      cmbTummyAdj = frmMSlopers.cmbTummyAdj
      cmbFNeckDepth = frmMSlopers.cmbFNeckDepth
      cmbBNeckDepth = frmMSlopers.cmbBNeckDepth
      cmbNeckPoint = frmMSlopers.cmbNeckPoint
      cmbNeckWidth = frmMSlopers.cmbNeckWidth
      cmbSsMove = frmMSlopers.cmbSsMove
      cmbCfDrop = frmMSlopers.cmbCfDrop
      cmbCbDrop = frmMSlopers.cmbCbDrop
      cmbSsDrop = frmMSlopers.cmbSsDrop
      cmbPantHemMove = frmMSlopers.cmbPantHemMove
      cmbHipDepth = frmMSlopers.cmbHipDepth
      cmbHipShape = frmMSlopers.cmbHipShape
      cmbFCrotchExt = frmMSlopers.cmbFCrotchExt
      cmbBCrotchExt = frmMSlopers.cmbBCrotchExt
      cmbLowWaist = frmMSlopers.cmbLowWaist

      '-- vest and Garment style radio buttons
      StyleBtns(1) = frmMSlopers.optStyle1
      ' All six style slots are filled here, as they are in the C loader, whereas the W loader
      ' stops at slot 4.
      StyleBtns(2) = frmMSlopers.optStyle2
      StyleBtns(3) = frmMSlopers.optStyle3
      StyleBtns(4) = frmMSlopers.optStyle4
      StyleBtns(5) = frmMSlopers.optStyle5
      StyleBtns(6) = frmMSlopers.optStyle6

      ' waist and dart controls
      WaistFitBtns(1) = frmMSlopers.optWaistFit1
      ' Slot 2 is skipped, so WaistFitBtns(2) keeps the frmWSlopers button if that loader ran
      ' before, or whatever the array already held otherwise.
      WaistFitBtns(3) = frmMSlopers.optWaistFit3
      chkWildCut = frmMSlopers.chkWildCut

      ' Slot 0 is filled only by this loader. The W and C loaders start at 1 and leave it
      ' untouched.
      FWaistDartBtns(0) = frmMSlopers.optFWaistDarts0
      FWaistDartBtns(1) = frmMSlopers.optFWaistDarts1
      FWaistDartBtns(2) = frmMSlopers.optFWaistDarts2
      FWaistDartBtns(3) = frmMSlopers.optFWaistDarts3
      BWaistDartBtns(1) = frmMSlopers.optBWaistDarts1
      BWaistDartBtns(2) = frmMSlopers.optBWaistDarts2
      BWaistDartBtns(3) = frmMSlopers.optBWaistDarts3
      ' hip shape button
      LeotardLegStyleBtns(1) = frmMSlopers.optLeotardLeg1
      LeotardLegStyleBtns(2) = frmMSlopers.optLeotardLeg2
      LeotardLegStyleBtns(3) = frmMSlopers.optLeotardLeg3
      LeotardLegStyleBtns(4) = frmMSlopers.optLeotardLeg4

      '--- MSlopers Version Control Arrays ---
      seBArmUpDown = frmMSlopers.seBArmUpDown
      seBArmLeftRight = frmMSlopers.seBArmLeftRight
      seFArmUpDown = frmMSlopers.seFArmUpDown
      seFArmLeftRight = frmMSlopers.seFArmLeftRight
      btnFArmReset = frmMSlopers.btnFArmReset
      btnBArmReset = frmMSlopers.btnBArmReset
      seBPantUpDown = frmMSlopers.seBPantUpDown
      seBPantLeftRight = frmMSlopers.seBPantLeftRight
      seFPantUpDown = frmMSlopers.seFPantUpDown
      seFPantLeftRight = frmMSlopers.seFPantLeftRight
      btnFPantReset = frmMSlopers.btnFPantReset
      btnBPantReset = frmMSlopers.btnBPantReset

      'dart position and length
      cmbFDartPosition = frmMSlopers.cmbFDartPosition
      ' Like the W form, this form supplies all six dart position and length lists.
      cmbBDartPosition = frmMSlopers.cmbBDartPosition
      cmbFUDartLength = frmMSlopers.cmbFUDartLength
      cmbBUDartLength = frmMSlopers.cmbBUDartLength
      cmbFLDartLength = frmMSlopers.cmbFLDartLength
      cmbBLDartLength = frmMSlopers.cmbBLDartLength
    Catch ex As Exception
      ' Errors are reported under the name LoadMSloperControlArrays. As with the W loader, the
      ' assignments made before the failure remain in place.
      Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
      GeneralError(strProcName, ex)
    End Try

  End Sub
  ''' <summary>
  ''' Binds the shared names to frmCSlopers. Its StyleBtns and WaistFitBtns slots match the M
  ''' loader. It binds none of cmbDartWidth, cmbTummyAdj, cmbBShoulderDartLen, FWaistDartBtns slot 0
  ''' or the FU and BU dart lengths.
  ''' </summary>
  Friend Sub LoadCSloperControlArrays()
    Try
      '---cameo controls---
      CAD1 = frmCSlopers.CAD1
      CAD2 = frmCSlopers.CAD2
      CAD3 = frmCSlopers.CAD3 'array of cameo controls stacked on top of each other
      rtfSummary = frmCSlopers.rtfSummary
      '--sideleg common controls---
      'spin buttons for balance and alignment
      seBArmUpDown = frmCSlopers.seBArmUpDown
      seBArmLeftRight = frmCSlopers.seBArmLeftRight
      seFArmUpDown = frmCSlopers.seFArmUpDown
      seFArmLeftRight = frmCSlopers.seFArmLeftRight
      btnFArmReset = frmCSlopers.btnFArmReset
      btnBArmReset = frmCSlopers.btnBArmReset
      seBPantUpDown = frmCSlopers.seBPantUpDown
      seBPantLeftRight = frmCSlopers.seBPantLeftRight
      seFPantUpDown = frmCSlopers.seFPantUpDown
      seFPantLeftRight = frmCSlopers.seFPantLeftRight
      btnFPantReset = frmCSlopers.btnFPantReset
      btnBPantReset = frmCSlopers.btnBPantReset

      'shirt and garments popup lists
      cmbStretch = frmCSlopers.cmbStretch
      ' These assignments come in a different order from the other loaders, which changes nothing,
      ' because each line sets an independent variable.
      cmbLength = frmCSlopers.cmbLength
      cmbInseamLength = frmCSlopers.cmbInseamLength
      cmbPantHemMove = frmCSlopers.cmbPantHemMove
      cmbChestEase = frmCSlopers.cmbChestEase
      cmbWaistEase = frmCSlopers.cmbWaistEase
      cmbHipEase = frmCSlopers.cmbHipEase
      cmbCrotchEase = frmCSlopers.cmbCrotchEase
      cmbShoulderLength = frmCSlopers.cmbShoulderLength
      cmbShoulderPoint = frmCSlopers.cmbShoulderPoint
      cmbShoulderHeight = frmCSlopers.cmbShoulderHeight
      cmbSideArmPoint = frmCSlopers.cmbSideArmPoint
      cmbArmhole = frmCSlopers.cmbArmhole
      cmbSeams = frmCSlopers.cmbSeams
      cmbCrotchWidth = frmCSlopers.cmbCrotchWidth
      'tops and pants only popup lists
      cmbFNeckDepth = frmCSlopers.cmbFNeckDepth
      cmbBNeckDepth = frmCSlopers.cmbBNeckDepth
      cmbNeckPoint = frmCSlopers.cmbNeckPoint
      cmbNeckWidth = frmCSlopers.cmbNeckWidth
      cmbSsMove = frmCSlopers.cmbSsMove
      cmbCfDrop = frmCSlopers.cmbCfDrop
      cmbCbDrop = frmCSlopers.cmbCbDrop
      cmbSsDrop = frmCSlopers.cmbSsDrop
      cmbHipDepth = frmCSlopers.cmbHipDepth
      cmbHipShape = frmCSlopers.cmbHipShape
      cmbPantHemMove = frmCSlopers.cmbPantHemMove
      cmbFCrotchExt = frmCSlopers.cmbFCrotchExt
      cmbBCrotchExt = frmCSlopers.cmbBCrotchExt
      cmbLowWaist = frmCSlopers.cmbLowWaist

      '-- vest and Garment style radio buttons
      StyleBtns(1) = frmCSlopers.optStyle1
      StyleBtns(2) = frmCSlopers.optStyle2
      StyleBtns(3) = frmCSlopers.optStyle3
      StyleBtns(4) = frmCSlopers.optStyle4
      StyleBtns(5) = frmCSlopers.optStyle5
      StyleBtns(6) = frmCSlopers.optStyle6

      ' waist and dart controls
      WaistFitBtns(1) = frmCSlopers.optWaistFit1
      ' As in the M loader, slot 2 is not set, so WaistFitBtns(2) still refers to a frmWSlopers
      ' button if that loader ran before.
      WaistFitBtns(3) = frmCSlopers.optWaistFit3
      chkWildCut = frmCSlopers.chkWildCut

      ' Slot 0 is not set, so after the M loader, FWaistDartBtns(0) still refers to a frmMSlopers
      ' button.
      FWaistDartBtns(1) = frmCSlopers.optFWaistDarts1
      FWaistDartBtns(2) = frmCSlopers.optFWaistDarts2
      FWaistDartBtns(3) = frmCSlopers.optFWaistDarts3
      BWaistDartBtns(1) = frmCSlopers.optBWaistDarts1
      BWaistDartBtns(2) = frmCSlopers.optBWaistDarts2
      BWaistDartBtns(3) = frmCSlopers.optBWaistDarts3

      '--- Shared Sideleg ---
      LeotardLegStyleBtns(1) = frmCSlopers.optLeotardLeg1
      LeotardLegStyleBtns(2) = frmCSlopers.optLeotardLeg2
      LeotardLegStyleBtns(3) = frmCSlopers.optLeotardLeg3
      LeotardLegStyleBtns(4) = frmCSlopers.optLeotardLeg4

      '--- CSlopers Version Control Arrays ---
      seBArmUpDown = frmCSlopers.seBArmUpDown
      seBArmLeftRight = frmCSlopers.seBArmLeftRight
      seFArmUpDown = frmCSlopers.seFArmUpDown
      seFArmLeftRight = frmCSlopers.seFArmLeftRight
      btnFArmReset = frmCSlopers.btnFArmReset
      btnBArmReset = frmCSlopers.btnBArmReset
      seBPantUpDown = frmCSlopers.seBPantUpDown
      seBPantLeftRight = frmCSlopers.seBPantLeftRight
      seFPantUpDown = frmCSlopers.seFPantUpDown
      seFPantLeftRight = frmCSlopers.seFPantLeftRight
      btnFPantReset = frmCSlopers.btnFPantReset
      btnBPantReset = frmCSlopers.btnBPantReset
      'dart position and length
      cmbFDartPosition = frmCSlopers.cmbFDartPosition
      ' Only the two position lists and the FL and BL lengths come from this form. cmbFUDartLength
      ' and cmbBUDartLength keep their earlier references.
      cmbBDartPosition = frmCSlopers.cmbBDartPosition
      cmbFLDartLength = frmCSlopers.cmbFLDartLength
      cmbBLDartLength = frmCSlopers.cmbBLDartLength
    Catch ex As Exception
      ' Errors are reported under LoadCSloperControlArrays, with the same partial-assignment
      ' outcome as the other two loaders.
      Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
      GeneralError(strProcName, ex)
    End Try

  End Sub
End Module
