''' <summary>
''' Runs the collar tab of a garment style editor. It fills the collar style list from the garment
''' style, the front and back necklines and the closures, then enables only the collar, lapel,
''' closure and lining controls that fit the chosen collar. Every method reads and writes the shared
''' udtStyle, udtStyleText and udtSetting records and the form's controls directly, so results land
''' in that shared state rather than in return values. EnableCollarsTab is the entry point: it fills
''' the list first, then runs SetCollarStyles, then the blouse lining rules. SetCollarStyles sets
''' gbSetCollars for as long as it runs, and while that flag is set the list loader skips its
''' neckline-based refills.
''' </summary>
Module modCollarsNavigation
    ''' <summary>
    ''' Prepares the tab in a fixed order: the list is filled before SetCollarStyles runs, and the
    ''' blouse lining rules run last. For blouses, the lining buttons therefore end in whatever
    ''' state SetLiningOptions leaves them.
    ''' </summary>
    Friend Sub EnableCollarsTab()

        LoadCollarsListBox()

        SetCollarStyles()

        ' Lining rules apply only to blouses here. Other garment types keep the lining state that
        ' SetCollarStyles produced.
        If giGarmentType = GarmentTypes.gtBlouse Then
            SetLiningOptions()
        End If

        ' A stored width of zero is treated as unset and replaced by the default before display,
        ' so an unset width shows the default rather than 0.
        If udtSetting.CollarWidth = 0 Then udtSetting.CollarWidth = udtDefault.CollarWidth
        ' The stored width is multiplied by udtGlobal.dUnits and rounded to udtGlobal.RoundUnits
        ' decimals for display. For example, a width of 2 with dUnits 2.54 and RoundUnits 1 gives
        ' 5.08, which shows as "5.1".
        cmbCollar.Text = Math.Round(udtSetting.CollarWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

        'Set to neck width
        udtSetting.NeckWidth = udtSetting.NeckWidth

    End Sub

    ''' <summary>
    ''' Rebuilds the enabled state of the collar controls for the current collar style in stages. It
    ''' enables closures by style, disables everything through EnableCollarSettings(False),
    ''' recalculates widths and band, corrects the front neckline, re-enables controls per collar
    ''' style, refreshes pleats, applies the back neckline and back closure rules, and resyncs the
    ''' front neckline list. Because the blanket disable comes first, each later branch only
    ''' switches on what its style allows.
    ''' </summary>
    Friend Sub SetCollarStyles()

        ' Assigned only in the Lapel, Shawl Collar and Shawl Lapel branches, where it decides
        ' whether the roll and notch buttons can be used. Elsewhere it keeps its default of False.
        Dim bCollarEnabled As Boolean

        Try

            ' Set before any other step and cleared as the last step inside the Try.
            gbSetCollars = True

            ' Each closure group is re-enabled by style only while its own flag is False, the same
            ' guard pattern gbSetCollars uses for the collar list.
            If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            If gbSetBackClosure = False Then EnableBackClosuresByStyle()
            ' Disables all collar detail controls and clears the band flag and checkbox, giving
            ' the branches below a clean slate. Moving this call later would wipe out what those
            ' branches enable.
            EnableCollarSettings(False)

            'set widths
            ChangeCollarWidth()
            'Set band width; BandHeight is set in ChangeCollarBand
            ChangeCollarBand()

            ' Tested against the front neckline as it stands on entry, before the Lapel, Shawl
            ' Collar and Shawl Lapel branches below may rewrite it.
            Select Case udtStyle.FNeckline
                Case CommonEnumerations.FrontNecklines.frLapel
                    ' A lapel neckline goes only with the two lapel collar styles. With any other
                    ' collar, the neckline option is reset and the neck depth recalculated.
                    If udtStyle.CollarStyle <> CommonEnumerations.CollarStyles.csLapel And udtStyle.CollarStyle <> CommonEnumerations.CollarStyles.csShawlLapel Then
                        ResetFrontNecklineOption()
                        ChangeFrontNeckDepth()
                    End If

                ' Likewise, a shawl neckline keeps its option only with the Shawl Collar style.
                Case CommonEnumerations.FrontNecklines.frShawl
                    If udtStyle.CollarStyle <> CommonEnumerations.CollarStyles.csShawlCollar Then
                        ResetFrontNecklineOption()
                        ChangeFrontNeckDepth()
                    End If

                    ' Shawl necklines get the width box and all four roll buttons back on after
                    ' the blanket disable.
                    cmbCollar.Enabled = True
                    CollarRollBtns(CollarRolls.crPointRoll).Enabled = True
                    CollarRollBtns(CollarRolls.crSpreadRoll).Enabled = True
                    CollarRollBtns(CollarRolls.crHighRoll).Enabled = True
                    CollarRollBtns(CollarRolls.crStandardRoll).Enabled = True

                ' Crossing necklines change nothing here, so collar controls stay off unless the
                ' collar style below turns them on.
                Case CommonEnumerations.FrontNecklines.frCrosses

                ' These necklines unlock only the collar width box.
                Case CommonEnumerations.FrontNecklines.frBoatNeck, CommonEnumerations.FrontNecklines.frSquareNeck, CommonEnumerations.FrontNecklines.frSquareYoke, CommonEnumerations.FrontNecklines.frLeafYoke
                    cmbCollar.Enabled = True

            End Select

            ' The collar style decides which detail controls come back on and which closures
            ' remain. Where a branch disables closure buttons, it also resets the current closure
            ' if that closure is among them, so the stored choice matches the enabled buttons.
            Select Case udtStyle.CollarStyle
                Case CollarStyles.csClassicMale
                    cmbCollar.Enabled = True
                    cmbNotchWidth.Enabled = True

                Case CollarStyles.csNes1, CollarStyles.csBowTie, CollarStyles.csInsetYoke, CollarStyles.csTwist, CollarStyles.csTieTop, CollarStyles.csCollarless, CollarStyles.csColonial, CollarStyles.csBinding, CollarStyles.csRuffle, CollarStyles.csFlounce
                    cmbCollar.Enabled = True

                ' Wrapped tie turns the width box off even if a front neckline case above turned
                ' it on.
                Case CollarStyles.csWrappedTie
                    cmbCollar.Enabled = False

                Case CollarStyles.csShirt
                    chkCollarBand.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    ' The closed, open and on-band collar style buttons are re-enabled only for
                    ' the shirt style.
                    CollarStyleBtns(CollarStyle.csClosed).Enabled = True
                    CollarStyleBtns(CollarStyle.csOpen).Enabled = True
                    CollarStyleBtns(CollarStyle.csOnBand).Enabled = True

                ' Convertible collars get width, points and the band checkbox, but no spread.
                Case CollarStyles.csConvertible
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    chkCollarBand.Enabled = True

                ' EnableCollarSettings cleared the band flag, so the dress shirt sets it back on
                ' and checks the box. This style always has a band, with its width and height
                ' boxes enabled.
                Case CollarStyles.csDressShirt
                    udtStyle.CollarBand = True
                    chkCollarBand.Checked = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True
                    cmbCollarBandWidth.Enabled = True
                    cmbCollarBandHeight.Enabled = True

                ' Flat and Peter Pan collars get width and spread only.
                Case CollarStyles.csFlat, CollarStyles.csPeterPan
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True

                ' These stand-up styles allow back closures except fasteners. They also drop the
                ' double and triple button fronts.
                Case CollarStyles.csWingTip, CollarStyles.csMandarin, CollarStyles.csNehru, CollarStyles.csMaoCollar, CollarStyles.csPennyCollar
                    EnableBackClosures(True)
                    cmbCollar.Enabled = True
                    BClosureBtns(BackClosures.bcFasteners).Enabled = False
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufZip
                            ResetBackClosureOption()
                    End Select
                    ' Double and triple button fronts are disabled. A front closure already set to
                    ' one of them is reset just below.
                    UClosureBtns(FrontClosures.ufDoubleButtons).Enabled = False
                    UClosureBtns(FrontClosures.ufTripleButtons).Enabled = False
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufDoubleButtons, FrontClosures.ufTripleButtons
                            ResetFrontClosureOption()
                    End Select

                ' Off collars turn back closures off entirely and also exclude double and triple
                ' button fronts.
                Case CollarStyles.csOff
                    EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(FrontClosures.ufDoubleButtons).Enabled = False
                    UClosureBtns(FrontClosures.ufTripleButtons).Enabled = False
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufDoubleButtons, FrontClosures.ufTripleButtons
                            ResetFrontClosureOption()
                    End Select

                ' Yoke collars disable every front closure button. A shoulder closure is kept as
                ' the stored value; anything else is reset.
                Case CollarStyles.csYoke
                    EnableFrontClosures(False)
                    If udtStyle.UClosure <> FrontClosures.ufShoulder Then ResetFrontClosureOption()

                ' The Italian collar forces the spread setting to -2 and shows it in display
                ' units. With dUnits 1 and RoundUnits 0, the box reads "-2".
                Case CollarStyles.csItalian
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True
                    udtSetting.CollarSpread = -2
                    cmbCollarSpread.Text = Math.Round(udtSetting.CollarSpread * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                ' Pleated collars turn every closure off, then allow only no front closure or a
                ' side closure. Any other front closure is reset.
                Case CollarStyles.csPleated
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(FrontClosures.ufNone).Enabled = True
                    UClosureBtns(FrontClosures.ufSide).Enabled = True
                    If udtStyle.UClosure <> FrontClosures.ufNone And udtStyle.UClosure <> FrontClosures.ufSide Then ResetFrontClosureOption()
                    ' For blouses the lining is forced to facings: both lining buttons are
                    ' disabled, facings is stored with its text, and the facings button is
                    ' checked, leaving no lining button enabled. The same block recurs for tulip,
                    ' military and shawl collars and in SetLiningOptions.
                    If giGarmentType = GarmentTypes.gtBlouse Then
                        LiningBtns(LiningStyles.lsFacings).Enabled = False
                        LiningBtns(LiningStyles.lsBlouse).Enabled = False
                        udtStyle.Lining = LiningStyles.lsFacings
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If

                ' Yoke and cape collars exclude the half-center, double-button and triple-button
                ' fronts, and reset the front closure when it is one of them.
                Case CollarStyles.csVYoke, CollarStyles.csSquareYoke, CollarStyles.csYokeBand, CollarStyles.csDecoCape, CollarStyles.csBandedCape, CollarStyles.csHalter
                    cmbCollar.Enabled = True
                    UClosureBtns(FrontClosures.ufCenterHalf).Enabled = False
                    UClosureBtns(FrontClosures.ufDoubleButtons).Enabled = False
                    UClosureBtns(FrontClosures.ufTripleButtons).Enabled = False
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufCenterHalf, FrontClosures.ufTripleButtons, FrontClosures.ufDoubleButtons
                            ResetFrontClosureOption()
                    End Select

                ' Band collars follow the back neckline. For the open-back group only the width
                ' box is enabled; for any other back neckline the band width and height boxes are
                ' enabled instead.
                Case CollarStyles.csBand
                    Select Case udtStyle.BNeckline
                        Case BackNecklines.bnPeterPan, BackNecklines.bnScoop, BackNecklines.bnBowl, BackNecklines.bnInsetCowl, BackNecklines.bnSweetHeart, BackNecklines.bnOpenBack, BackNecklines.bnVee, BackNecklines.bnButterfly, BackNecklines.bnTrapezius, BackNecklines.bnTwistOpen, BackNecklines.bnButtonBack, BackNecklines.bnBandedVee, BackNecklines.bnBandedCowl, BackNecklines.bnPointed
                            cmbCollar.Enabled = True

                        Case Else
                            cmbCollarBandWidth.Enabled = True
                            cmbCollarBandHeight.Enabled = True
                    End Select

                ' Henley collars may take a band, so the band checkbox is enabled; it stays
                ' unchecked from the blanket reset.
                Case CollarStyles.csHenley
                    cmbCollar.Enabled = True
                    chkCollarBand.Enabled = True

                ' Turtlenecks exclude the no-closure and side front choices, and reset the front
                ' closure when it is one of them.
                Case CollarStyles.csTurtleNeck
                    cmbCollar.Enabled = True
                    UClosureBtns(FrontClosures.ufNone).Enabled = False
                    UClosureBtns(FrontClosures.ufSide).Enabled = False
                    If udtStyle.UClosure = FrontClosures.ufNone Or udtStyle.UClosure = FrontClosures.ufSide Then ResetFrontClosureOption()

                ' Scallop collars turn all closures off, then re-enable four front closures. The
                ' empty first Case keeps a current closure from that set; any other value is
                ' reset.
                Case CollarStyles.csScallop
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    UClosureBtns(FrontClosures.ufFasteners).Enabled = True
                    UClosureBtns(FrontClosures.ufCenterHalf).Enabled = True
                    UClosureBtns(FrontClosures.ufOffCenter).Enabled = True
                    UClosureBtns(FrontClosures.ufShoulder).Enabled = True
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufFasteners, FrontClosures.ufCenterHalf, FrontClosures.ufOffCenter, FrontClosures.ufShoulder
                        Case Else
                            ResetFrontClosureOption()
                    End Select
                    cmbCollar.Enabled = True

                ' Mock collars disable every front closure button and reset the front closure
                ' unless it is already none.
                Case CollarStyles.csMockCollar
                    EnableFrontClosures(False)
                    If udtStyle.UClosure <> FrontClosures.ufNone Then ResetFrontClosureOption()
                    cmbCollar.Enabled = True

                ' Tulip and military collars also require no front closure, enable the button and
                ' points boxes, and force facings lining on blouses.
                Case CollarStyles.csTulipCollar, CollarStyles.csMilitary
                    EnableFrontClosures(False)
                    If udtStyle.UClosure <> FrontClosures.ufNone Then ResetFrontClosureOption()
                    cmbButton.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True

                    If giGarmentType = GarmentTypes.gtBlouse Then

                        LiningBtns(LiningStyles.lsFacings).Enabled = False
                        LiningBtns(LiningStyles.lsBlouse).Enabled = False
                        udtStyle.Lining = LiningStyles.lsFacings
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If

                ' One-piece shawl and lapel collars turn back closures off and enable band height
                ' and width. The collar width box stays off.
                Case CollarStyles.csOnePieceShawlCollar, CollarStyles.csOnePieceLapelCollar
                    EnableBackClosures(False)
                    cmbCollarBandHeight.Enabled = True
                    cmbCollarBandWidth.Enabled = True

                ' The two-piece lapel enables band height but not band width.
                Case CollarStyles.csTwoPieceLapel
                    EnableBackClosures(False)
                    cmbCollarBandHeight.Enabled = True

                ' Border print collars turn all closures off, then re-enable five front closures.
                ' A half-center, double-button or triple-button front is reset.
                Case CollarStyles.csBorderPrint
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    cmbCollar.Enabled = True
                    UClosureBtns(FrontClosures.ufFasteners).Enabled = True
                    UClosureBtns(FrontClosures.ufOffCenter).Enabled = True
                    UClosureBtns(FrontClosures.ufNone).Enabled = True
                    UClosureBtns(FrontClosures.ufSide).Enabled = True
                    UClosureBtns(FrontClosures.ufShoulder).Enabled = True
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufCenterHalf, FrontClosures.ufTripleButtons, FrontClosures.ufDoubleButtons
                            ResetFrontClosureOption()
                    End Select

                ' Sweater collars allow only the no-closure and side front buttons, and reset the
                ' front closure when it is one of the opening closures listed.
                Case CollarStyles.csSweater
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    UClosureBtns(FrontClosures.ufNone).Enabled = True
                    UClosureBtns(FrontClosures.ufSide).Enabled = True
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufFasteners, FrontClosures.ufCenterHalf, FrontClosures.ufOffCenter, FrontClosures.ufTripleButtons, FrontClosures.ufDoubleButtons, FrontClosures.ufShoulder
                            ResetFrontClosureOption()
                    End Select
                    cmbCollar.Enabled = True

                ' Shawl collars accept only none or side as the front closure. The empty Case
                ' keeps those values, and anything else is reset.
                Case CollarStyles.csShawl
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    UClosureBtns(FrontClosures.ufNone).Enabled = True
                    UClosureBtns(FrontClosures.ufSide).Enabled = True
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufNone, FrontClosures.ufSide
                        Case Else
                            ResetFrontClosureOption()
                    End Select

                    cmbCollar.Enabled = True

                    If giGarmentType = GarmentTypes.gtBlouse Then

                        LiningBtns(LiningStyles.lsFacings).Enabled = False
                        LiningBtns(LiningStyles.lsBlouse).Enabled = False
                        udtStyle.Lining = LiningStyles.lsFacings
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True
                    End If

                ' The mock turtleneck disables every front closure and resets the front closure
                ' unconditionally.
                Case CollarStyles.csMockturtleneck
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                    cmbCollar.Enabled = True

                ' Choosing the Lapel collar rewrites the front neckline to Lapel in both records,
                ' recalculates neck and notch depth, and then opens all notch and lapel
                ' measurements.
                Case CollarStyles.csLapel
                    udtStyle.FNeckline = FrontNecklines.frLapel
                    udtStyleText.FNeckline = "Lapel"
                    ChangeFrontNeckDepth()
                    ChangeNotchDepth()
                    cmbCollar.Enabled = True
                    cmbNotchWidth.Enabled = True
                    cmbNotchDepth.Enabled = True
                    cmbNotchAngle.Enabled = True
                    cmbLapelWidth.Enabled = True
                    cmbLapelAngle.Enabled = True
                    cmbNotchPoint.Enabled = True
                    ' A Formal Vest locks the lapel to style 1, "Traditional", with lapel buttons
                    ' 1 to 3 disabled. bCollarEnabled = False then keeps the roll and notch
                    ' buttons off. Any other upper style leaves all three lapel buttons usable.
                    Select Case udtStyleText.UStyle

                        Case "Formal Vest"
                            bCollarEnabled = False
                            LapelBtns(1).Enabled = False
                            LapelBtns(2).Enabled = False
                            LapelBtns(3).Enabled = False
                            udtStyle.LapelStyle = 1
                            udtStyleText.LapelStyle = "Traditional"
                            LapelBtns(udtStyle.LapelStyle).Checked = True
                        Case Else
                            bCollarEnabled = True
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = True
                            LapelBtns(3).Enabled = True
                    End Select
                    CollarRollBtns(CollarRolls.crPointRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crSpreadRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crHighRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crStandardRoll).Enabled = bCollarEnabled
                    ' Lapel shape buttons are enabled for this collar whatever the vest rule
                    ' decided.
                    LapelShapeBtns(1).Enabled = True
                    LapelShapeBtns(2).Enabled = True
                    CollarNotchBtns(1).Enabled = bCollarEnabled
                    CollarNotchBtns(2).Enabled = bCollarEnabled

                ' Shawl Collar sets the front neckline to Shawl. LoadCollarsListBox uses that
                ' neckline to select by shawl type instead of collar style.
                Case CollarStyles.csShawlCollar
                    udtStyle.FNeckline = FrontNecklines.frShawl
                    udtStyleText.FNeckline = "Shawl"
                    ChangeFrontNeckDepth()
                    cmbCollar.Enabled = True
                    Select Case udtStyleText.UStyle

                        Case "Formal Vest"
                            bCollarEnabled = False
                        Case Else
                            bCollarEnabled = True
                    End Select
                    CollarRollBtns(CollarRolls.crPointRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crSpreadRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crHighRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crStandardRoll).Enabled = bCollarEnabled
                    ' Only the curved shawl type offers the three shawl notch buttons.
                    If udtStyle.ShawlType = Shawls.shCurved Then
                        CollarShawlNotchBtns(1).Enabled = True
                        CollarShawlNotchBtns(2).Enabled = True
                        CollarShawlNotchBtns(3).Enabled = True
                    End If

                    ' Modern and curved shawls also get notch width and depth, with the notch
                    ' depth recalculated after enabling.
                    If udtStyle.ShawlType = Shawls.shModern Or udtStyle.ShawlType = Shawls.shCurved Then
                        cmbNotchWidth.Enabled = True
                        cmbNotchDepth.Enabled = True
                        ChangeNotchDepth()
                    End If

                Case CollarStyles.csShawlLapel
                    udtStyle.FNeckline = FrontNecklines.frLapel                 'Grouped with Lapels
                    udtStyleText.FNeckline = "Lapel"
                    ChangeFrontNeckDepth()                                      'Change the Neck Depth
                    cmbLapelWidth.Enabled = True                                'Enable Lapel Width
                    cmbLapelAngle.Enabled = True                                'Enable Lapel Angle

                    ' For a Formal Vest only lapel button 1 stays enabled and the lapel style is
                    ' forced to 1. Other upper styles may use buttons 1 and 2.
                    Select Case udtStyleText.UStyle
                        Case "Formal Vest"
                            bCollarEnabled = False
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = False
                            udtStyle.LapelStyle = 1
                            udtStyleText.LapelStyle = "Traditional"
                            LapelBtns(udtStyle.LapelStyle).Checked = True

                        Case Else
                            bCollarEnabled = True
                            LapelBtns(1).Enabled = True
                            LapelBtns(2).Enabled = True
                    End Select

                    ' Lapel style 3 is never offered with a shawl lapel, so a stored 3 falls back
                    ' to 1 and button 1 is checked.
                    LapelBtns(3).Enabled = False
                    If udtStyle.LapelStyle = 3 Then
                        udtStyle.LapelStyle = 1
                        LapelBtns(1).Checked = True
                    End If

                    CollarRollBtns(CollarRolls.crPointRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crSpreadRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crHighRoll).Enabled = bCollarEnabled
                    CollarRollBtns(CollarRolls.crStandardRoll).Enabled = bCollarEnabled
                    LapelShapeBtns(1).Enabled = True
                    LapelShapeBtns(2).Enabled = True

                    ' Both collar notch buttons stay off for shawl lapels, regardless of the vest
                    ' rule.
                    CollarNotchBtns(1).Enabled = False
                    CollarNotchBtns(2).Enabled = False

            End Select

            ' Pleat options are refreshed only for dresses, blouses and teddies.
            Select Case giGarmentType
                Case GarmentTypes.gtDress, GarmentTypes.gtBlouse, GarmentTypes.gtTeddy
                    EnablePleatsByStyle()
            End Select

            'set the back styles
            If udtStyle.CollarStyle > CommonEnumerations.CollarStyles.csNoCollar Then

                ' Reached only when the collar style's enum value is above csNoCollar, so the
                ' comparison relies on every real collar being ordered after csNoCollar.
                Select Case udtStyle.BNeckline

                    ' With these open back necklines, a collar leaves no front closure. The
                    ' buttons are disabled, ufNone is stored as "No Closure", and its button is
                    ' checked.
                    Case CommonEnumerations.BackNecklines.bnPeterPan, CommonEnumerations.BackNecklines.bnScoop, CommonEnumerations.BackNecklines.bnBowl, CommonEnumerations.BackNecklines.bnInsetCowl, CommonEnumerations.BackNecklines.bnSweetHeart, CommonEnumerations.BackNecklines.bnOpenBack, CommonEnumerations.BackNecklines.bnVee, CommonEnumerations.BackNecklines.bnButterfly, CommonEnumerations.BackNecklines.bnTrapezius, CommonEnumerations.BackNecklines.bnTwistOpen, CommonEnumerations.BackNecklines.bnButtonBack, CommonEnumerations.BackNecklines.bnBandedVee, CommonEnumerations.BackNecklines.bnBandedCowl, CommonEnumerations.BackNecklines.bnPointed
                        EnableBackNecklinesByStyle()
                        EnableFrontClosures(False)
                        udtStyle.UClosure = CommonEnumerations.FrontClosures.ufNone
                        udtStyleText.UClosure = "No Closure"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                    ' These back necklines only need their buttons refreshed by style.
                    Case CommonEnumerations.BackNecklines.bnSurplice, CommonEnumerations.BackNecklines.bnHalter, CommonEnumerations.BackNecklines.bnTieTop, CommonEnumerations.BackNecklines.bnTwistCollar, CommonEnumerations.BackNecklines.bnStrapless, CommonEnumerations.BackNecklines.bnYoke, CommonEnumerations.BackNecklines.bnSharktooth, CommonEnumerations.BackNecklines.bnOffShoulder, CommonEnumerations.BackNecklines.bnOneShoulder
                        EnableBackNecklinesByStyle()
                    ' Any other back neckline has its buttons disabled and is reset while a collar
                    ' is chosen.
                    Case Else
                        EnableBackNecklines(False)
                        ResetBackNecklineOption()
                End Select
            Else
                ' Without a collar, both back necklines and front closures return to their
                ' style-based availability.
                EnableBackNecklinesByStyle()
                EnableFrontClosuresByStyle()
            End If

            ' A collar and back fasteners exclude each other: the fasteners button is disabled and
            ' a stored fastener back closure is reset. LoadCollarsListBox enforces the same rule
            ' from the other side by disabling the list when back fasteners are chosen.
            If udtStyle.CollarStyle > CollarStyles.csNoCollar Then
                BClosureBtns(BackClosures.bcFasteners).Enabled = False
                If udtStyle.BClosure = BackClosures.bcFasteners Then ResetBackClosureOption()
            End If

            ' Resyncs the front neckline list with the text record, which the Lapel, Shawl Collar
            ' and Shawl Lapel branches may have changed.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            gbSetCollars = False

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the enabled state of every collar detail control at once. Whatever bEnabled is, it also
    ''' unchecks the band box and clears udtStyle.CollarBand, so even a call with True removes the
    ''' band.
    ''' </summary>
    Friend Sub EnableCollarSettings(ByVal bEnabled As Boolean)

        chkCollarBand.Enabled = (bEnabled)
        chkCollarBand.Checked = False
        udtStyle.CollarBand = False
        cmbCollarBandHeight.Enabled = bEnabled
        cmbCollarBandWidth.Enabled = bEnabled
        CollarRollBtns(CollarRolls.crPointRoll).Enabled = bEnabled
        CollarRollBtns(CollarRolls.crSpreadRoll).Enabled = bEnabled
        CollarRollBtns(CollarRolls.crHighRoll).Enabled = bEnabled
        CollarRollBtns(CollarRolls.crStandardRoll).Enabled = bEnabled
        cmbCollar.Enabled = bEnabled
        cmbCollarPoints.Enabled = bEnabled
        cmbCollarSpread.Enabled = bEnabled
        CollarStyleBtns(CollarStyle.csClosed).Enabled = bEnabled
        CollarStyleBtns(CollarStyle.csOpen).Enabled = bEnabled
        CollarStyleBtns(CollarStyle.csOnBand).Enabled = bEnabled
        CollarShawlNotchBtns(1).Enabled = bEnabled
        CollarShawlNotchBtns(2).Enabled = bEnabled
        CollarShawlNotchBtns(3).Enabled = bEnabled
        LapelBtns(1).Enabled = bEnabled
        LapelBtns(2).Enabled = bEnabled
        LapelBtns(3).Enabled = bEnabled
        LapelShapeBtns(1).Enabled = bEnabled
        LapelShapeBtns(2).Enabled = bEnabled
        CollarNotchBtns(1).Enabled = bEnabled
        CollarNotchBtns(2).Enabled = bEnabled
        cmbNotchWidth.Enabled = bEnabled
        cmbNotchDepth.Enabled = bEnabled
        cmbNotchAngle.Enabled = bEnabled
        cmbPeakDepth.Enabled = bEnabled
        cmbLapelWidth.Enabled = bEnabled
        cmbLapelAngle.Enabled = bEnabled
        cmbNotchPoint.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' Applies three blouse lining rules in turn. Only the first rule can re-enable the lining
    ''' buttons; the later two can only force facings, so once any rule forces facings it stays that
    ''' way. The method never stores a blouse lining itself.
    ''' </summary>
    Friend Sub SetLiningOptions()
        'Blouse Only; disables lining options for certain styles
        Select Case udtStyleText.UStyle


            ' For these upper styles, straight and side-slit hems leave both lining buttons
            ' enabled unless a front or back extension is set. Any other hem forces facings.
            Case "Classic", "Box", "Panel", "Cropped", "Peplum", "Swing", "Yoked Swing", "Cape", "Capelet", "Dolman", "Kimono", "Trench Coat"
                Select Case udtStyle.HemShape
                    Case HemShapes.hsStraight, HemShapes.hsSlitSide
                        ' A nonzero extension on either side is enough. For example, CfExtension 0
                        ' with CbExtension 1.5 still forces facings.
                        If udtSetting.CfExtension <> 0 Or udtSetting.CbExtension <> 0 Then
                            LiningBtns(LiningStyles.lsFacings).Enabled = False
                            LiningBtns(LiningStyles.lsBlouse).Enabled = False
                            udtStyle.Lining = LiningStyles.lsFacings
                            udtStyleText.Lining = "Facings Only"
                            LiningBtns(udtStyle.Lining).Checked = True
                        Else
                            LiningBtns(LiningStyles.lsFacings).Enabled = True
                            LiningBtns(LiningStyles.lsBlouse).Enabled = True
                        End If

                    Case Else
                        LiningBtns(LiningStyles.lsFacings).Enabled = False
                        LiningBtns(LiningStyles.lsBlouse).Enabled = False
                        udtStyle.Lining = LiningStyles.lsFacings
                        udtStyleText.Lining = "Facings Only"
                        LiningBtns(udtStyle.Lining).Checked = True

                End Select
            ' Every upper style not named above forces facings.
            Case Else
                LiningBtns(LiningStyles.lsFacings).Enabled = False
                LiningBtns(LiningStyles.lsBlouse).Enabled = False
                udtStyle.Lining = LiningStyles.lsFacings
                udtStyleText.Lining = "Facings Only"
                LiningBtns(udtStyle.Lining).Checked = True
        End Select

        ' Vertical, horizontal or modesty-pleat front darts force facings even when the hem rule
        ' enabled the buttons.
        Select Case udtStyle.FDarts
            Case FrontDarts.fdVertical, FrontDarts.fdHorizontal, FrontDarts.fdModestyPleats
                LiningBtns(LiningStyles.lsFacings).Enabled = False
                LiningBtns(LiningStyles.lsBlouse).Enabled = False
                udtStyle.Lining = LiningStyles.lsFacings
                udtStyleText.Lining = "Facings Only"
                LiningBtns(udtStyle.Lining).Checked = True
        End Select

        ' These front necklines also force facings. As the last check, this also overrides the hem
        ' rule.
        Select Case udtStyle.FNeckline
            Case CommonEnumerations.FrontNecklines.frHip, CommonEnumerations.FrontNecklines.frNotched, CommonEnumerations.FrontNecklines.frStarNeck, CommonEnumerations.FrontNecklines.frWingNeck, CommonEnumerations.FrontNecklines.frCircleV, CommonEnumerations.FrontNecklines.frCircleVR, CommonEnumerations.FrontNecklines.frEyelet, CommonEnumerations.FrontNecklines.frEyelet2, CommonEnumerations.FrontNecklines.frCorner, CommonEnumerations.FrontNecklines.frCorner2, CommonEnumerations.FrontNecklines.frWave, CommonEnumerations.FrontNecklines.frWave2, CommonEnumerations.FrontNecklines.frHeart, CommonEnumerations.FrontNecklines.frRounded, CommonEnumerations.FrontNecklines.frSwoopNeck, CommonEnumerations.FrontNecklines.frButtonShop, CommonEnumerations.FrontNecklines.frVYoke, CommonEnumerations.FrontNecklines.frDeepVYoke, CommonEnumerations.FrontNecklines.frOK, CommonEnumerations.FrontNecklines.frScalloped
                LiningBtns(LiningStyles.lsFacings).Enabled = False
                LiningBtns(LiningStyles.lsBlouse).Enabled = False
                udtStyle.Lining = LiningStyles.lsFacings
                udtStyleText.Lining = "Facings Only"
                LiningBtns(udtStyle.Lining).Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Clears and refills the collar list, then enables or disables it and reselects the stored
    ''' choice. The upper style is tested first, then the front neckline, then the back neckline,
    ''' and the first match decides. The neckline-based refills are skipped while gbSetCollars is
    ''' True, which leaves the list empty; the fixed lists for named upper styles are added
    ''' regardless of the flag.
    ''' </summary>
    Friend Sub LoadCollarsListBox()
        ' Every entry added in this module uses 3 as the second Items.Add argument.
        Dim iCollarIndex As Integer = 3
        ' Starts True and is switched off by any rule below that rules collars out. It is applied
        ' to the list only after all rules have run.
        Dim bCollarsEnabled As Boolean = True                                   'Default value

        Try

            lstCollarStyles.Items.Clear()

            ' Some upper styles replace the neckline rules entirely with short fixed lists.
            Select Case udtStyleText.UStyle

                ' Criss Cross allows only no collar, binding, ruffle and flounce.
                Case "Criss Cross"
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Binding", iCollarIndex)
                    lstCollarStyles.Items.Add("Ruffle", iCollarIndex)
                    lstCollarStyles.Items.Add("Flounce", iCollarIndex)

                Case "Strapless", "Bustier"
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Binding", iCollarIndex)

                ' Wrap Dress gets a fixed set of shirt and stand collars plus Italian.
                Case "Wrap Dress"
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                    lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                    lstCollarStyles.Items.Add("Mandarin", iCollarIndex)
                    lstCollarStyles.Items.Add("Nehru", iCollarIndex)
                    lstCollarStyles.Items.Add("Italian", iCollarIndex)

                ' These upper styles take no collar at all. The list stays empty and is disabled
                ' below.
                Case "Crossover Wrap", "Layered Cape", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Evening Cloak", "Chemise", "Mock Wrap", "Bias Cut Slip", "Sundress", "Halter", "Tie Top", "Bib Top", "One Shoulder", "Off Shoulder", "Inset Yoke", "Belted", "Pleated", "Peasant", "Kimono Robe", "Bolero", "Shrug", "Hooded Wrap", "Scarf Wrap", "Pinafore Vest", "Bolero Vest", "Victorian", "Twist"
                    bCollarsEnabled = False

                Case Else

                    ' Upper styles not named above fall through to the front neckline.
                    Select Case udtStyle.FNeckline

                        Case CommonEnumerations.FrontNecklines.frOff, CommonEnumerations.FrontNecklines.frWrapped, CommonEnumerations.FrontNecklines.frYoke, CommonEnumerations.FrontNecklines.frCrosses, CommonEnumerations.FrontNecklines.frBoatNeck, CommonEnumerations.FrontNecklines.frCenterFront, CommonEnumerations.FrontNecklines.frOpenBack, CommonEnumerations.FrontNecklines.frFacing, CommonEnumerations.FrontNecklines.frModestyPleats, CommonEnumerations.FrontNecklines.frCorner, CommonEnumerations.FrontNecklines.frSquareNeck, CommonEnumerations.FrontNecklines.frSquareYoke, CommonEnumerations.FrontNecklines.frVoile, CommonEnumerations.FrontNecklines.frPanel, CommonEnumerations.FrontNecklines.frCorner2, CommonEnumerations.FrontNecklines.frRidge, CommonEnumerations.FrontNecklines.frStencil, CommonEnumerations.FrontNecklines.frSwoopNeck, CommonEnumerations.FrontNecklines.frButtonShop, CommonEnumerations.FrontNecklines.frLargeV, CommonEnumerations.FrontNecklines.frStraps, CommonEnumerations.FrontNecklines.frKeyhole, CommonEnumerations.FrontNecklines.frAsymmetric         'no collars with these necklines
                            bCollarsEnabled = False
                        Case Else
                            'Finally, the collar list is based on the back neckline

                            Select Case udtStyle.BNeckline

                                ' Open-back back necklines allow collars only with an open front
                                ' neckline, and then only the short list from
                                ' LoadCollarsListBoxForOpenBackNecklines.
                                Case BackNecklines.bnPeterPan, BackNecklines.bnScoop, BackNecklines.bnBowl, BackNecklines.bnInsetCowl, BackNecklines.bnSweetHeart, BackNecklines.bnOpenBack, BackNecklines.bnVee, BackNecklines.bnButterfly, BackNecklines.bnTrapezius, BackNecklines.bnTwistOpen, BackNecklines.bnButtonBack, BackNecklines.bnBandedVee, BackNecklines.bnBandedCowl, BackNecklines.bnPointed
                                    If udtStyle.FNeckline = FrontNecklines.frOpen Then
                                        If gbSetCollars = False Then LoadCollarsListBoxForOpenBackNecklines()
                                    Else
                                        bCollarsEnabled = False
                                    End If

                                ' These back necklines use the full front-neckline list. The front
                                ' necklines excluded above never reach it.
                                Case BackNecklines.bnLowBack, BackNecklines.bnSurplice, BackNecklines.bnHalter, BackNecklines.bnTieTop, BackNecklines.bnTwistCollar, BackNecklines.bnStrapless, BackNecklines.bnYoke, BackNecklines.bnOff, BackNecklines.bnSharktooth, BackNecklines.bnWrapped, BackNecklines.bnOffShoulder, BackNecklines.bnDirndl, BackNecklines.bnSqaureYoke, BackNecklines.bnOneShoulder, BackNecklines.bnLeafYoke, BackNecklines.bnBackRuffle, BackNecklines.bnShark
                                    If gbSetCollars = False Then LoadCollarsListBoxByNeckline()
                                ' Back necklines in neither group disable the list.
                                Case Else
                                    bCollarsEnabled = False

                            End Select
                    End Select

            End Select

            ' Back fasteners disable the list even after it was filled. This matches
            ' SetCollarStyles, which removes back fasteners once a collar is chosen.
            If udtStyle.BClosure = BackClosures.bcFasteners Then bCollarsEnabled = False

            lstCollarStyles.Enabled = bCollarsEnabled

            ' A shawl front neckline fills the list with shawl type names, so the selection uses
            ' the stored shawl type text; otherwise it uses the stored collar style text.
            Select Case udtStyle.FNeckline
                Case CommonEnumerations.FrontNecklines.frShawl
                    lstCollarStyles.SelectedItem = udtStyleText.ShawlType
                Case Else
                    lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            End Select

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Offers three choices for open-back back necklines. In this module only LoadCollarsListBox
    ''' calls it, and only for those same necklines with an open front, so its Select always matches
    ''' there. Any other back neckline would leave the list empty.
    ''' </summary>
    Friend Sub LoadCollarsListBoxForOpenBackNecklines()
        Dim iCollarIndex As Integer = 3
        Try

            lstCollarStyles.Items.Clear()

            'Load the list box depending on the Back Neckline

            Select Case udtStyle.BNeckline
                Case BackNecklines.bnPeterPan, BackNecklines.bnScoop, BackNecklines.bnBowl, BackNecklines.bnInsetCowl, BackNecklines.bnSweetHeart, BackNecklines.bnOpenBack, BackNecklines.bnVee, BackNecklines.bnButterfly, BackNecklines.bnTrapezius, BackNecklines.bnTwistOpen, BackNecklines.bnButtonBack, BackNecklines.bnBandedVee, BackNecklines.bnBandedCowl, BackNecklines.bnPointed
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Band", iCollarIndex)
                    lstCollarStyles.Items.Add("Back Tie", iCollarIndex)
            End Select


        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the collar list from the front neckline, refined by front closure, back closure and
    ''' back neckline. It clears the list first, so a front neckline with no Case leaves the list
    ''' empty. When called from LoadCollarsListBox it runs only for the second back neckline group,
    ''' so on that path the ruffle filters below pass only bnLowBack and bnBackRuffle.
    ''' </summary>
    Friend Sub LoadCollarsListBoxByNeckline()
        Dim iCollarIndex As Integer = 3
        Try

            lstCollarStyles.Items.Clear()

            Select Case udtStyle.FNeckline
                ' The open front neckline has the widest list. Double and triple button fronts get
                ' a fixed shirt-style set; every other closure gets the base list plus
                ' closure-dependent additions.
                Case CommonEnumerations.FrontNecklines.frOpen
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufTripleButtons, FrontClosures.ufDoubleButtons

                            lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                            lstCollarStyles.Items.Add("Binding", iCollarIndex)
                            lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                            lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                            lstCollarStyles.Items.Add("Band", iCollarIndex)
                            lstCollarStyles.Items.Add("Cut On Band", iCollarIndex)
                            lstCollarStyles.Items.Add("Dress Shirt", iCollarIndex)
                            lstCollarStyles.Items.Add("Wing Tip", iCollarIndex)
                            lstCollarStyles.Items.Add("Stand/Fall", iCollarIndex)
                            lstCollarStyles.Items.Add("Sport", iCollarIndex)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                            lstCollarStyles.Items.Add("Binding", iCollarIndex)

                            ' Extra band entries depend on the closures. No front closure needs
                            ' one of the listed back closures, while fastener or half-center
                            ' fronts get Dress Shirt as well.
                            Select Case udtStyle.UClosure
                                Case FrontClosures.ufNone
                                    Select Case udtStyle.BClosure
                                        Case BackClosures.bcBack, BackClosures.bcSideZip, BackClosures.bcZip, BackClosures.bcFasteners
                                            lstCollarStyles.Items.Add("Band", iCollarIndex)
                                            lstCollarStyles.Items.Add("Cut On Band", iCollarIndex)
                                    End Select

                                Case FrontClosures.ufFasteners, FrontClosures.ufCenterHalf
                                    lstCollarStyles.Items.Add("Dress Shirt", iCollarIndex)
                                    lstCollarStyles.Items.Add("Band", iCollarIndex)
                                    lstCollarStyles.Items.Add("Cut On Band", iCollarIndex)
                            End Select

                            lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                            lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                            lstCollarStyles.Items.Add("Mandarin", iCollarIndex)
                            lstCollarStyles.Items.Add("Nehru", iCollarIndex)
                            lstCollarStyles.Items.Add("Wing Tip", iCollarIndex)
                            lstCollarStyles.Items.Add("Stand/Fall", iCollarIndex)
                            lstCollarStyles.Items.Add("Darted", iCollarIndex)
                            lstCollarStyles.Items.Add("Pleated", iCollarIndex)
                            lstCollarStyles.Items.Add("Gathered", iCollarIndex)
                            lstCollarStyles.Items.Add("Knit Band", iCollarIndex)

                            ' VB's And binds tighter than Or, so this reads (not a suit And no
                            ' front closure) Or (side front closure And no back closure). A suit
                            ' with a side front and no back closure still gets these three
                            ' entries, while a suit with no front closure does not.
                            If giGarmentType <> GarmentTypes.gtSuit And udtStyle.UClosure = FrontClosures.ufNone Or udtStyle.UClosure = FrontClosures.ufSide And udtStyle.BClosure = BackClosures.bcNone Then
                                lstCollarStyles.Items.Add("Turtleneck", iCollarIndex)
                                lstCollarStyles.Items.Add("Henley", iCollarIndex)
                                lstCollarStyles.Items.Add("Tab", iCollarIndex)
                            End If

                            lstCollarStyles.Items.Add("Mock Turtleneck", iCollarIndex)
                            lstCollarStyles.Items.Add("Sport", iCollarIndex)

                            ' Bow tie and wrapped tie need a front closure other than none or
                            ' side, and no back closure.
                            If udtStyle.UClosure <> FrontClosures.ufNone And udtStyle.UClosure <> FrontClosures.ufSide And udtStyle.BClosure = BackClosures.bcNone Then
                                lstCollarStyles.Items.Add("Bow Tie", iCollarIndex)
                                lstCollarStyles.Items.Add("Wrapped Tie", iCollarIndex)
                            End If

                            lstCollarStyles.Items.Add("Flat", iCollarIndex)
                            lstCollarStyles.Items.Add("Peter Pan", iCollarIndex)
                            lstCollarStyles.Items.Add("Square", iCollarIndex)

                            ' Hoods are offered only when there is no back closure.
                            If udtStyle.BClosure = BackClosures.bcNone Then
                                lstCollarStyles.Items.Add("Fitted Hood", iCollarIndex)
                                lstCollarStyles.Items.Add("Loose Hood", iCollarIndex)
                                lstCollarStyles.Items.Add("Sport Hood", iCollarIndex)
                            End If

                            lstCollarStyles.Items.Add("Ribbing", iCollarIndex)

                            'No ruffle with these backs
                            Select Case udtStyle.BNeckline
                                ' The empty Case adds nothing, so Ruffle and Flounce are withheld
                                ' for these back necklines.
                                Case BackNecklines.bnSurplice, BackNecklines.bnHalter, BackNecklines.bnTieTop, BackNecklines.bnTwistCollar, BackNecklines.bnStrapless, BackNecklines.bnYoke, BackNecklines.bnOff, BackNecklines.bnSharktooth, BackNecklines.bnWrapped, BackNecklines.bnOffShoulder, BackNecklines.bnDirndl, BackNecklines.bnSqaureYoke, BackNecklines.bnOneShoulder, BackNecklines.bnLeafYoke, BackNecklines.bnShark
                                Case Else
                                    lstCollarStyles.Items.Add("Ruffle", iCollarIndex)
                                    lstCollarStyles.Items.Add("Flounce", iCollarIndex)
                            End Select
                    End Select

                ' Center back and OK necklines offer a fixed shirt and stand set. Ties and ruffles
                ' follow the same rules as the open neckline.
                Case CommonEnumerations.FrontNecklines.frCenterBack, CommonEnumerations.FrontNecklines.frOK
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                    lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                    lstCollarStyles.Items.Add("Mandarin", iCollarIndex)
                    lstCollarStyles.Items.Add("Nehru", iCollarIndex)
                    lstCollarStyles.Items.Add("Wing Tip", iCollarIndex)
                    lstCollarStyles.Items.Add("Knit Band", iCollarIndex)
                    lstCollarStyles.Items.Add("Darted", iCollarIndex)
                    lstCollarStyles.Items.Add("Pleated", iCollarIndex)
                    lstCollarStyles.Items.Add("Gathered", iCollarIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", iCollarIndex)
                    lstCollarStyles.Items.Add("Sport", iCollarIndex)

                    If udtStyle.UClosure <> FrontClosures.ufNone And udtStyle.UClosure <> FrontClosures.ufSide And udtStyle.BClosure = BackClosures.bcNone Then
                        lstCollarStyles.Items.Add("Bow Tie", iCollarIndex)
                        lstCollarStyles.Items.Add("Wrapped Tie", iCollarIndex)
                    End If

                    'No ruffle with these backs
                    Select Case udtStyle.BNeckline
                        Case BackNecklines.bnSurplice, BackNecklines.bnHalter, BackNecklines.bnTieTop, BackNecklines.bnTwistCollar, BackNecklines.bnStrapless, BackNecklines.bnYoke, BackNecklines.bnOff, BackNecklines.bnSharktooth, BackNecklines.bnWrapped, BackNecklines.bnOffShoulder, BackNecklines.bnDirndl, BackNecklines.bnSqaureYoke, BackNecklines.bnOneShoulder, BackNecklines.bnLeafYoke, BackNecklines.bnShark
                        Case Else
                            lstCollarStyles.Items.Add("Ruffle", iCollarIndex)
                            lstCollarStyles.Items.Add("Flounce", iCollarIndex)
                    End Select


                ' V-square and penny round necklines add Binding only when both closures fall in
                ' the listed sets. For example, a side front with a zip back gets no Binding.
                Case CommonEnumerations.FrontNecklines.frVSquare, CommonEnumerations.FrontNecklines.frPennyround
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufNone, FrontClosures.ufOffCenter, FrontClosures.ufSide
                            If udtStyle.BClosure = BackClosures.bcNone Or udtStyle.BClosure = BackClosures.bcBack Then lstCollarStyles.Items.Add("Binding", iCollarIndex)
                    End Select
                    lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                    lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                    lstCollarStyles.Items.Add("Mandarin", iCollarIndex)
                    lstCollarStyles.Items.Add("Nehru", iCollarIndex)
                    lstCollarStyles.Items.Add("Wing Tip", iCollarIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", iCollarIndex)
                    lstCollarStyles.Items.Add("Draped", iCollarIndex)
                    lstCollarStyles.Items.Add("Ribbing", iCollarIndex)

                    'No ruffle with these backs
                    Select Case udtStyle.BNeckline
                        ' Only Flounce is added here; Ruffle is never offered for these necklines.
                        Case BackNecklines.bnSurplice, BackNecklines.bnHalter, BackNecklines.bnTieTop, BackNecklines.bnTwistCollar, BackNecklines.bnStrapless, BackNecklines.bnYoke, BackNecklines.bnOff, BackNecklines.bnSharktooth, BackNecklines.bnWrapped, BackNecklines.bnOffShoulder, BackNecklines.bnDirndl, BackNecklines.bnSqaureYoke, BackNecklines.bnOneShoulder, BackNecklines.bnLeafYoke, BackNecklines.bnShark
                        Case Else
                            lstCollarStyles.Items.Add("Flounce", iCollarIndex)
                    End Select

                    ' No front closure or a side closure unlocks Henley, Crossover and Inset Cowl.
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufNone, FrontClosures.ufSide
                            lstCollarStyles.Items.Add("Henley", iCollarIndex)
                            lstCollarStyles.Items.Add("Crossover", iCollarIndex)
                            lstCollarStyles.Items.Add("Inset Cowl", iCollarIndex)
                    End Select


                    lstCollarStyles.Items.Add("Italian", iCollarIndex)
                    lstCollarStyles.Items.Add("Vee Neck", iCollarIndex)
                    lstCollarStyles.Items.Add("Vee Notched", iCollarIndex)
                    lstCollarStyles.Items.Add("Vee Star", iCollarIndex)
                    lstCollarStyles.Items.Add("Vee Wing", iCollarIndex)
                    lstCollarStyles.Items.Add("Vee Clover", iCollarIndex)
                    lstCollarStyles.Items.Add("Sailor", iCollarIndex)
                    lstCollarStyles.Items.Add("Sailor Inset", iCollarIndex)

                ' Bateau also allows Binding with a side-zip back.
                Case CommonEnumerations.FrontNecklines.frBateau
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufNone, FrontClosures.ufOffCenter, FrontClosures.ufSide
                            If udtStyle.BClosure = BackClosures.bcNone Or udtStyle.BClosure = BackClosures.bcBack Or udtStyle.BClosure = BackClosures.bcSideZip Then lstCollarStyles.Items.Add("Binding", iCollarIndex)
                    End Select
                    lstCollarStyles.Items.Add("Cowl", iCollarIndex)
                    lstCollarStyles.Items.Add("Scoop Neck", iCollarIndex)
                    lstCollarStyles.Items.Add("Ribbing", iCollarIndex)

                    'No ruffle with these backs
                    Select Case udtStyle.BNeckline
                        Case BackNecklines.bnSurplice, BackNecklines.bnHalter, BackNecklines.bnTieTop, BackNecklines.bnTwistCollar, BackNecklines.bnStrapless, BackNecklines.bnYoke, BackNecklines.bnOff, BackNecklines.bnSharktooth, BackNecklines.bnWrapped, BackNecklines.bnOffShoulder, BackNecklines.bnDirndl, BackNecklines.bnSqaureYoke, BackNecklines.bnOneShoulder, BackNecklines.bnLeafYoke, BackNecklines.bnShark
                        Case Else
                            lstCollarStyles.Items.Add("Ruffle", iCollarIndex)
                            lstCollarStyles.Items.Add("Flounce", iCollarIndex)
                    End Select


                    ' Same grouping as the open neckline: no front closure alone is enough for
                    ' Henley, while a side closure also needs no back closure.
                    If udtStyle.UClosure = FrontClosures.ufNone Or udtStyle.UClosure = FrontClosures.ufSide And udtStyle.BClosure = BackClosures.bcNone Then lstCollarStyles.Items.Add("Henley", iCollarIndex)

                ' Boat necklines offer only No Collar, the conditional Binding and Boat Neck.
                Case CommonEnumerations.FrontNecklines.frBoat
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufNone, FrontClosures.ufOffCenter, FrontClosures.ufSide
                            ' Binding is added here when BClosure is bcNone or bcBack.
                            If udtStyle.BClosure = BackClosures.bcNone Or udtStyle.BClosure = BackClosures.bcBack Then lstCollarStyles.Items.Add("Binding", iCollarIndex)
                    End Select
                    lstCollarStyles.Items.Add("Boat Neck", iCollarIndex)

                ' Square necklines offer just two fixed entries.
                Case CommonEnumerations.FrontNecklines.frSquare
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Square Neck", iCollarIndex)

                ' V necklines with double or triple buttons get only No Collar and Binding. Other
                ' closures get the knit and cowl choices.
                Case CommonEnumerations.FrontNecklines.frV
                    Select Case udtStyle.UClosure
                        Case FrontClosures.ufTripleButtons, FrontClosures.ufDoubleButtons

                            lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                            lstCollarStyles.Items.Add("Binding", iCollarIndex)
                        Case Else
                            lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                            Select Case udtStyle.UClosure
                                Case FrontClosures.ufNone, FrontClosures.ufOffCenter, FrontClosures.ufSide
                                    If udtStyle.BClosure = BackClosures.bcNone Or udtStyle.BClosure = BackClosures.bcBack Then lstCollarStyles.Items.Add("Binding", iCollarIndex)
                            End Select
                            lstCollarStyles.Items.Add("Ribbing", iCollarIndex)
                            lstCollarStyles.Items.Add("Cowl", iCollarIndex)
                            lstCollarStyles.Items.Add("Mock Turtleneck", iCollarIndex)
                            ' Grouped as (no front closure) Or (side closure And no back closure).
                            ' A side front with a zipped back therefore gets no Turtleneck, Henley
                            ' or Tab.
                            If udtStyle.UClosure = FrontClosures.ufNone Or udtStyle.UClosure = FrontClosures.ufSide And udtStyle.BClosure = BackClosures.bcNone Then
                                lstCollarStyles.Items.Add("Turtleneck", iCollarIndex)
                                lstCollarStyles.Items.Add("Henley", iCollarIndex)
                                lstCollarStyles.Items.Add("Tab", iCollarIndex)
                            End If
                    End Select

                ' Sweep necklines get a broad collar list, with the ruffle filter applied and
                ' hoods only when there is no back closure.
                Case CommonEnumerations.FrontNecklines.frSweep
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                    lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                    lstCollarStyles.Items.Add("Mandarin", iCollarIndex)
                    lstCollarStyles.Items.Add("Nehru", iCollarIndex)
                    lstCollarStyles.Items.Add("Wing Tip", iCollarIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", iCollarIndex)
                    lstCollarStyles.Items.Add("Sport", iCollarIndex)
                    lstCollarStyles.Items.Add("Darted", iCollarIndex)
                    lstCollarStyles.Items.Add("Pleated", iCollarIndex)
                    lstCollarStyles.Items.Add("Gathered", iCollarIndex)
                    lstCollarStyles.Items.Add("Knit Band", iCollarIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", iCollarIndex)
                    lstCollarStyles.Items.Add("Flat", iCollarIndex)
                    lstCollarStyles.Items.Add("Square", iCollarIndex)
                    lstCollarStyles.Items.Add("Peter Pan", iCollarIndex)

                    'No ruffle with these backs
                    Select Case udtStyle.BNeckline
                        Case BackNecklines.bnSurplice, BackNecklines.bnHalter, BackNecklines.bnTieTop, BackNecklines.bnTwistCollar, BackNecklines.bnStrapless, BackNecklines.bnYoke, BackNecklines.bnOff, BackNecklines.bnSharktooth, BackNecklines.bnWrapped, BackNecklines.bnOffShoulder, BackNecklines.bnDirndl, BackNecklines.bnSqaureYoke, BackNecklines.bnOneShoulder, BackNecklines.bnLeafYoke, BackNecklines.bnShark
                        Case Else
                            lstCollarStyles.Items.Add("Ruffle", iCollarIndex)
                            lstCollarStyles.Items.Add("Flounce", iCollarIndex)
                    End Select

                    If udtStyle.BClosure = BackClosures.bcNone Then
                        lstCollarStyles.Items.Add("Fitted Hood", iCollarIndex)
                        lstCollarStyles.Items.Add("Sport Hood", iCollarIndex)
                        lstCollarStyles.Items.Add("Loose Hood", iCollarIndex)
                    End If

                ' Eyelet necklines offer only No Collar and Binding.
                Case CommonEnumerations.FrontNecklines.frEyelet, CommonEnumerations.FrontNecklines.frEyelet2
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Binding", iCollarIndex)

                ' These shaped necklines share one shirt, band and stand list. Hoods again need no
                ' back closure.
                Case CommonEnumerations.FrontNecklines.frHip, CommonEnumerations.FrontNecklines.frNotched, CommonEnumerations.FrontNecklines.frStarNeck, CommonEnumerations.FrontNecklines.frWave, CommonEnumerations.FrontNecklines.frWave2, CommonEnumerations.FrontNecklines.frHeart, CommonEnumerations.FrontNecklines.frRounded, CommonEnumerations.FrontNecklines.frVYoke, CommonEnumerations.FrontNecklines.frDeepVYoke
                    lstCollarStyles.Items.Add("No Collar", iCollarIndex)
                    lstCollarStyles.Items.Add("Convertible", iCollarIndex)
                    lstCollarStyles.Items.Add("Shirt", iCollarIndex)
                    lstCollarStyles.Items.Add("Dress Shirt", iCollarIndex)
                    lstCollarStyles.Items.Add("Mandarin", iCollarIndex)
                    lstCollarStyles.Items.Add("Band", iCollarIndex)
                    lstCollarStyles.Items.Add("Nehru", iCollarIndex)
                    lstCollarStyles.Items.Add("Wing Tip", iCollarIndex)
                    lstCollarStyles.Items.Add("Knit Band", iCollarIndex)
                    lstCollarStyles.Items.Add("Stand/Fall", iCollarIndex)
                    lstCollarStyles.Items.Add("Sport", iCollarIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", iCollarIndex)
                    lstCollarStyles.Items.Add("Darted", iCollarIndex)
                    lstCollarStyles.Items.Add("Pleated", iCollarIndex)
                    lstCollarStyles.Items.Add("Gathered", iCollarIndex)

                    If udtStyle.BClosure = BackClosures.bcNone Then
                        lstCollarStyles.Items.Add("Fitted Hood", iCollarIndex)
                        lstCollarStyles.Items.Add("Loose Hood", iCollarIndex)
                        lstCollarStyles.Items.Add("Sport Hood", iCollarIndex)
                    End If

                ' Lapel necklines list lapel types. Revere is left out for the Raglan upper style.
                Case CommonEnumerations.FrontNecklines.frLapel
                    lstCollarStyles.Items.Add("Notched", iCollarIndex)
                    If udtStyleText.UStyle <> "Raglan" Then lstCollarStyles.Items.Add("Revere", iCollarIndex)

                ' Shawl necklines list shawl types, which is why LoadCollarsListBox selects by the
                ' ShawlType text for this neckline.
                Case CommonEnumerations.FrontNecklines.frShawl
                    lstCollarStyles.Items.Add("Standard", iCollarIndex)
                    lstCollarStyles.Items.Add("Wing", iCollarIndex)
                    lstCollarStyles.Items.Add("Notched", iCollarIndex)
                    lstCollarStyles.Items.Add("Scalloped", iCollarIndex)

            End Select

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub



End Module
