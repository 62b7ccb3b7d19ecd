''' <summary>
''' Keeps the front and back closure option buttons, and the button and zipper type combos, in step
''' with the chosen style name, front and back necklines, darts, train and garment type. The two
''' ByStyle entry points first call the matching Set...ClosureStyles routine. That routine raises
''' its gbSet flag and refreshes the dependent neckline, dart, hem and pleat options. The entry
''' point then narrows the closure choices by the style name in udtStyleText.UStyle.
''' EnableFrontClosures and EnableBackClosures switch a whole set of closure buttons on or off and
''' then apply neckline or train rules on top. When a stored closure is no longer allowed, the code
''' either writes a replacement into both udtStyle and udtStyleText or calls the matching
''' Reset...ClosureOption routine, so the numeric code and its display text stay paired.
''' </summary>
Module modClosuresNavigation
    ''' <summary>
    ''' Refreshes everything that depends on the front closure before the closure buttons are
    ''' narrowed. Each dependent refresh runs only when its own gbSet flag is False, meaning that
    ''' refresh is not already under way, so routines that call one another do not recurse.
    ''' </summary>
    Friend Sub SetFrontClosureStyles()
        Try
            gbSetFrontClosure = True
            'set function to know in progress
            If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
            If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
            If gbSetHemShape = False Then EnableHemShapeByStyle()
            ' Pleat options depend on garment type. A dress refreshes both bodice pleats and skirt
            ' pleats, while vests, draping and coats refresh only pleats. Any other garment type
            ' gets no pleat refresh here.
            Select Case giGarmentType
                Case eGarmentType.Dress
                    EnablePleatsByStyle()
                    EnableDressSkirtPleatsByStyle()
                Case eGarmentType.Vest, eGarmentType.Draping, eGarmentType.Coat
                    EnablePleatsByStyle()
            End Select
            If giGarmentType = eGarmentType.Dress Then
                ' For dresses, upper closure codes 1, 2, 3, 7, 8 and 15 rule out skirt style codes
                ' 7, 8 and 12 to 18. Such a skirt falls back to code 1 with the text "Classic",
                ' and the skirt list selection is moved to that text. Example: UClosure 2 with
                ' LStyle 13 ends with LStyle 1 and "Classic" selected in lstSkirtStyles.
                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 7, 8, 15
                        Select Case udtStyle.LStyle
                            Case 7, 8, 12, 13, 14, 15, 16, 17, 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                                lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                        End Select
                End Select
                ' Every dress, whatever its closure, gets skirt wrap shape 1, "Straight".
                ' WrapShapeBtns is indexed by the shape code, so the radio button for that code is
                ' the one checked.
                udtStyle.SkirtWrapShape = 1
                udtStyleText.SkirtWrapShape = "Straight"
                WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            End If
            ' The button combo follows the upper closure code: off for 0, 3, 5 and 15, on for 1,
            ' 2, 7 and 8. Any other code leaves it as it was. The back closure check below can
            ' only turn it on, so BClosure 3 enables the combo even after the front closure
            ' disabled it.
            Select Case udtStyle.UClosure
                Case 0, 3, 5, 15
                    cmbButton.Enabled = False
                Case 1, 2, 7, 8
                    cmbButton.Enabled = True
            End Select
            Select Case udtStyle.BClosure
                Case 3
                    cmbButton.Enabled = True
            End Select
            ' The zipper type combo is usable when either front zipper or the back zipper is
            ' chosen, and disabled in every other case.
            If udtStyle.UClosure = eUClosure.Zipper Or udtStyle.UClosure = eUClosure.CenterZipper Or udtStyle.BClosure = eBClosure.ZipperBK Then
                'back zipper
                cmbZipperType.Enabled = True
            Else
                cmbZipperType.Enabled = False
            End If
            gbSetFrontClosure = False
        Catch ex As Exception
            ' The routine name is read at run time so GeneralError can report which routine
            ' failed. The other three handlers in this module use the same pattern.
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the side effects of the current back closure to back necklines, hem, collar and the
    ''' button combo. It then refreshes hem and pleat options and the zipper combo. gbSetBackClosure
    ''' is raised while it runs, as with the front routine.
    ''' </summary>
    Friend Sub SetBackClosureStyles()
        Try
            gbSetBackClosure = True
            Select Case udtStyle.BClosure
                Case eBClosure.None
                    'enable Back Neck. IE: Fem-Fatale #2
                    If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
                ' Tie and the LK zipper both disable back necklines and reset the back neckline
                ' choice, instead of letting the back neckline refresh run.
                Case eBClosure.Tie
                    EnableBackNecklines(False)
                    ResetBackNecklineOption()
                Case eBClosure.ZipperLK
                    EnableBackNecklines(False)
                    ResetBackNecklineOption()
                    'LK has no hem
                    EnableHemShape(False)
                    EnableHemTreatment(False)
                    udtStyle.CollarStyle = eCollarStyle.None
                    udtStyleText.CollarStyle = "No Collar"
                ' Placket and the back zipper keep back necklines driven by style. They differ
                ' only in the button combo: Placket enables it and ZipperBK disables it,
                ' overriding what SetFrontClosureStyles last set.
                Case eBClosure.Placket
                    If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
                    cmbButton.Enabled = True
                Case eBClosure.ZipperBK
                    If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
                    cmbButton.Enabled = False
            End Select
            If gbSetHemShape = False Then EnableHemShapeByStyle()
            ' Unlike the front routine, a dress refreshes only skirt pleats here, not bodice
            ' pleats.
            Select Case giGarmentType
                Case eGarmentType.Dress
                    EnableDressSkirtPleatsByStyle()
                Case eGarmentType.Vest, eGarmentType.Draping, eGarmentType.Coat
                    EnablePleatsByStyle()
            End Select
            ' Same rule as in SetFrontClosureStyles, re-applied because the back closure may have
            ' changed since.
            If udtStyle.UClosure = eUClosure.Zipper Or udtStyle.UClosure = eUClosure.CenterZipper Or udtStyle.BClosure = eBClosure.ZipperBK Then
                'back zipper
                cmbZipperType.Enabled = True
            Else
                cmbZipperType.Enabled = False
            End If
            ' Runs for every back closure. After the LK zipper it shows "No Collar"; otherwise it
            ' reselects whatever collar text is stored.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            gbSetBackClosure = False
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Limits front closure choices by style name, after SetFrontClosureStyles has refreshed the
    ''' dependent options. Most cases first enable or disable the whole set through
    ''' EnableFrontClosures, then switch specific buttons. If the stored UClosure is now barred, it
    ''' is replaced with an allowed value and ResetFrontClosureOption is called. bNeed marks the
    ''' fall-through cases where a closure that needs a matching neckline no longer has it.
    ''' </summary>
    Friend Sub EnableFrontClosuresByStyle()
        Dim bNeed As Boolean
        Try
            'set functions for processing first
            SetFrontClosureStyles()
            'style name
            Select Case udtStyleText.UStyle
                ' Only the stored closure changes for this style. The enabled state of every
                ' button is left as earlier calls set it.
                Case "Stepped Inset Panel"
                    udtStyle.UClosure = eUClosure.DoubleBreasted
                    udtStyleText.UClosure = "Double Breasted"
                ' All closures except the two button options are allowed here. A closure already
                ' on one of them is cleared to None.
                Case "Halter", "Off Shoulder", "Strapped"
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    'set to default if button or snaps was used
                    Select Case udtStyle.UClosure
                        Case eUClosure.Button, eUClosure.ButtonPlacket
                            udtStyle.UClosure = eUClosure.None
                            udtStyleText.UClosure = "No Closure"
                            'reset dress closure
                            ResetFrontClosureOption()
                    End Select
                ' Enabling the whole set still passes through the neckline rules in
                ' EnableFrontClosures, so some buttons may still end up disabled for these styles.
                Case "Swing", "Tent", "Slant Seam", "Crop Top", "Cropped", "Yoked Swing", "Cape", "Panel", "Warm Up", "Capelet", "Weskit", "Box", "Swing Cape", "Caftan", "Poncho"
                    EnableFrontClosures(True)
                ' Only single and double breasted are re-enabled for Tie Front. A stored None,
                ' either zipper, Button or ButtonPlacket becomes Single Breasted; other closure
                ' codes are not replaced here.
                Case "Tie Front"
                    EnableFrontClosures(False)
                    'reset dress closure
                    ResetFrontClosureOption()
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = True
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = True
                    Select Case udtStyle.UClosure
                        Case eUClosure.None, eUClosure.Zipper, eUClosure.CenterZipper, eUClosure.Button, eUClosure.ButtonPlacket
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                ' These yoked styles allow only None and CenterZipper. The listed closures that
                ' are now disabled are cleared to None.
                Case "Twist", "X Yoke", "Curved Yokes"
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                    UClosureBtns(eUClosure.None).Enabled = True
                    UClosureBtns(eUClosure.CenterZipper).Enabled = True
                    Select Case udtStyle.UClosure
                        Case eUClosure.SingleBreasted, eUClosure.DoubleBreasted, eUClosure.Zipper, eUClosure.Button, eUClosure.ButtonPlacket
                            udtStyle.UClosure = eUClosure.None
                            udtStyleText.UClosure = "No Closure"
                            ResetFrontClosureOption()
                    End Select
                ' These styles allow everything the neckline rules leave except CenterZipper. A
                ' stored CenterZipper is swapped for Single Breasted.
                Case "Side Placket", "Dolman", "Kimono", "Oversized", "Casual", "Raglan"
                    'buttons ok
                    EnableFrontClosures(True)
                    ResetFrontClosureOption()
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.CenterZipper
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                ' Trench Coat allows single and double breasted, button placket, zipper and
                ' modesty panel. A stored None or CenterZipper becomes Single Breasted.
                Case "Trench Coat"
                    EnableFrontClosures(False)
                    Select Case udtStyle.UClosure
                        Case eUClosure.None, eUClosure.CenterZipper
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = True
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = True
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = True
                    UClosureBtns(eUClosure.Zipper).Enabled = True
                    UClosureBtns(eUClosure.ModestyPanel).Enabled = True
                ' Shrug allows single breasted, double breasted and None. The listed closures
                ' become Single Breasted.
                Case "Shrug"
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = True
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = True
                    UClosureBtns(eUClosure.None).Enabled = True
                    Select Case udtStyle.UClosure
                        Case eUClosure.Zipper, eUClosure.CenterZipper, eUClosure.Button, eUClosure.ButtonPlacket, eUClosure.ModestyPanel
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                Case "Diamond Insets", "Mock Wrap", "Peasant"
                    EnableFrontClosures(False)
                    'reset dress closure
                    ResetFrontClosureOption()
                ' Bustier allows only None and Zipper. Every other listed closure is cleared to
                ' None.
                Case "Bustier"
                    EnableFrontClosures(False)
                    UClosureBtns(eUClosure.None).Enabled = True
                    UClosureBtns(eUClosure.Zipper).Enabled = True
                    Select Case udtStyle.UClosure
                        Case eUClosure.SingleBreasted, eUClosure.DoubleBreasted, eUClosure.CenterZipper, eUClosure.Button, eUClosure.ButtonPlacket, eUClosure.ModestyPanel
                            udtStyle.UClosure = eUClosure.None
                            udtStyleText.UClosure = "No Closure"
                            ResetFrontClosureOption()
                    End Select
                ' These style lists, and the cape list below, lock all front closures and reset
                ' the option without re-enabling any button.
                Case "Bolero Vest", "Waistband", "Scarf Wrap", "Wrap Dress", "Bolero", "Belted", "Bias Cut Slip", "Hoodie", "Asymmetrical", "Hooded Wrap", "Empire Sundress", "Camisole", "Empire Peasant", "Chemise", "Kimono Robe"
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                Case "Layered Cape", "Crossover Wrap", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape"
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                ' The stored closure is set to Single Breasted on every call for this style,
                ' whatever was chosen before. Double Breasted and Modesty Panel stay selectable
                ' afterwards.
                Case "Evening Cloak"
                    EnableFrontClosures(False)
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = True
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = True
                    UClosureBtns(eUClosure.ModestyPanel).Enabled = True
                    udtStyle.UClosure = eUClosure.SingleBreasted
                    udtStyleText.UClosure = "Single Breasted"
                    ResetFrontClosureOption()
                ' None and CenterZipper are barred for Dress Shirt. A closure already on one of
                ' them is handed to ResetFrontClosureOption rather than replaced here.
                Case "Dress Shirt"
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.None).Enabled = False
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.None, eUClosure.CenterZipper
                            ResetFrontClosureOption()
                    End Select
                ' For these vests Surplice is also moved to Single Breasted, along with the four
                ' disabled options, although its button is not disabled here.
                Case "Classic Vest", "Pinafore Vest"
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.None).Enabled = False
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.None, eUClosure.CenterZipper, eUClosure.Button, eUClosure.ButtonPlacket, eUClosure.Surplice
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                Case "Sundress", "Strapless"
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    Select Case udtStyle.UClosure
                        '10/2/08 could not set to rb checked with value
                        Case eUClosure.Button, eUClosure.ButtonPlacket
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                    'reworked 12/23/08
                    If udtStyle.FNeckline = eFNeckline.Midriff Then
                        EnableFrontClosures(False)
                        udtStyle.UClosure = eUClosure.None
                        udtStyleText.UClosure = "No Closure"
                        ResetFrontClosureOption()
                    End If
                Case "Victorian"
                    'disable all
                    EnableFrontClosures(False)
                    udtStyle.UClosure = eUClosure.None
                    udtStyleText.UClosure = "No Closure"
                    'uses no closure
                    UClosureBtns(udtStyle.UClosure).Checked = True

                Case "Peplum"
                    EnableFrontClosures(True)
                    '12/3/09
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    ' Peplum bars None and CenterZipper. Either of them is replaced with Single
                    ' Breasted.
                    UClosureBtns(eUClosure.None).Enabled = False
                    '12/30/08
                    If udtStyle.UClosure = eUClosure.None Or udtStyle.UClosure = eUClosure.CenterZipper Then
                        udtStyle.UClosure = eUClosure.SingleBreasted
                        udtStyleText.UClosure = "Single Breasted"
                        ResetFrontClosureOption()
                    End If
                Case "Criss Cross"
                    ' All closures are disabled, but the stored closure is left unchanged.
                    EnableFrontClosures(False)
                    'one shoulder
                Case "One Shoulder"
                    'ok for button
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                Case "Asian"
                    ' The reset runs before None and CenterZipper are re-enabled, so those two are
                    ' the only choices this case opens up.
                    EnableFrontClosures(False)
                    '12/21/08
                    ResetFrontClosureOption()
                    UClosureBtns(eUClosure.None).Enabled = True
                    UClosureBtns(eUClosure.CenterZipper).Enabled = True
                Case "Overalls", "Tie Top", "Bib Top"
                    ' Overalls, Tie Top and Bib Top bar Button and both breasted options. Any of
                    ' those becomes Button Placket.
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = False
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.Button, eUClosure.SingleBreasted, eUClosure.DoubleBreasted
                            udtStyle.UClosure = eUClosure.ButtonPlacket
                            udtStyleText.UClosure = "Button Placket"
                            ResetFrontClosureOption()
                    End Select
                Case "Pleated"
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()
                Case "Jeans"
                    ' Jeans bar None, CenterZipper and both button options. Any of them becomes
                    ' Single Breasted.
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.None).Enabled = False
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.None, eUClosure.CenterZipper, eUClosure.Button, eUClosure.ButtonPlacket
                            'can not be zipper
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                Case "Inset Yoke"
                    ' Inset Yoke bars only the two button options, which become Single Breasted;
                    ' zippers remain allowed.
                    EnableFrontClosures(True)
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    'one shirt can be buttoms all the way down
                    Select Case udtStyle.UClosure
                        Case eUClosure.Button, eUClosure.ButtonPlacket
                            'CAN BE ZIPPER
                            udtStyle.UClosure = eUClosure.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select
                ' Any other style is decided by the stored closure. OffSet, ElasticYoke, Surplice
                ' and Keyhole are valid only with the matching front neckline; Keyhole is also
                ' valid with VictBodice. A match disables all closures, locking that choice, and a
                ' mismatch sets bNeed.
                Case Else
                    Select Case udtStyle.UClosure
                        Case eUClosure.OffSet
                            'only if front neck is offset
                            If udtStyle.FNeckline = eFNeckline.OffSet Then
                                EnableFrontClosures(False)
                            Else
                                bNeed = True
                            End If
                        Case eUClosure.ElasticYoke
                            'only if front neck is elastic yoke
                            If udtStyle.FNeckline = eFNeckline.ElasticYoke Then
                                EnableFrontClosures(False)
                            Else
                                bNeed = True
                            End If
                        Case eUClosure.Surplice
                            'only if surplice or sweetheart
                            If udtStyle.FNeckline = eFNeckline.Surplice Then
                                EnableFrontClosures(False)
                            Else
                                bNeed = True
                            End If
                        Case eUClosure.Keyhole
                            'only if keyhole
                            'sweetheart is zipper only
                            If udtStyle.FNeckline = eFNeckline.Keyhole Or udtStyle.FNeckline = eFNeckline.VictBodice Then
                                EnableFrontClosures(False)
                            Else
                                bNeed = True
                            End If
                        Case Else
                            'enable all closures
                            Select Case udtStyle.FDarts
                                Case 14, 15, eFDarts.ElasticYoke
                                Case Else
                                    EnableFrontClosures(True)
                            End Select
                    End Select
            End Select
            ' Handles a neckline-bound closure that lost its neckline. A dress is set to None, its
            ' radio button is checked, and the lower closure copies the upper so both halves
            ' agree. Other garments go through ResetFrontClosureOption. Example: a dress with a
            ' Keyhole closure and a Scoop neckline ends with UClosure and LClosure None.
            ' EnableFrontClosures(True) then applies the Scoop rule, disabling eight buttons and
            ' resetting again.
            If bNeed = True Then
                'dress, vest, coat, active, shirt
                Select Case giGarmentType
                    Case eGarmentType.Dress
                        udtStyle.UClosure = eUClosure.None
                        udtStyleText.UClosure = "No Closure"
                        'uses none
                        UClosureBtns(udtStyle.UClosure).Checked = True
                        'set
                        udtStyle.LClosure = udtStyle.UClosure
                        udtStyleText.LClosure = udtStyleText.UClosure
                    Case Else
                        'reset dress closure
                        ResetFrontClosureOption()
                End Select
                EnableFrontClosures(True)
            End If
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Limits back closure choices by style name, after SetBackClosureStyles has applied the
    ''' current back closure's side effects. Cases enable or disable the five back buttons through
    ''' EnableBackClosures. They then re-open specific buttons and reset or replace a stored closure
    ''' that is no longer allowed.
    ''' </summary>
    Friend Sub EnableBackClosuresByStyle()
        Try
            'set functions for processing first
            SetBackClosureStyles()
            'style name
            Select Case udtStyleText.UStyle
                ' These styles lock all back closures. The explicit reset also runs while a style
                ' is loading, when EnableBackClosures skips its own reset.
                Case "Stepped Inset Panel", "Diamond Insets", "Peasant"
                    EnableBackClosures(False)
                    'reset dress closure
                    ResetBackClosureOption()
                Case "Gathered Side", "Princess with Inset Panel", "Princess Pleats", "X Yoke"
                    EnableBackClosures(True)
                Case "Swing", "Tent", "Slant Seam", "Twist", "Trench Coat", "Swing Cape", "Caftan", "Poncho", "Crop Top", "Inset Yoke", "Cropped", "Cape", "Panel", "Warm Up", "Capelet", "Weskit", "Box", "Peplum", "Criss Cross", "Asian", "Pleated"
                    EnableBackClosures(True)
                ' Raglan and Yoked allow everything but the LK zipper. A stored LK zipper is
                ' reset.
                Case "Raglan", "Yoked"
                    EnableBackClosures(True)
                    'not for raglan
                    BClosureBtns(eBClosure.ZipperLK).Enabled = False
                    'reset none
                    If udtStyle.BClosure = eBClosure.ZipperLK Then ResetBackClosureOption()
                ' Curved Yokes, and Bib Top and Bustier below, allow only None and the back
                ' zipper. Tie, Placket and the LK zipper are reset.
                Case "Curved Yokes"
                    EnableBackClosures(False)
                    BClosureBtns(eBClosure.None).Enabled = True
                    BClosureBtns(eBClosure.ZipperBK).Enabled = True
                    Select Case udtStyle.BClosure
                        Case eBClosure.Tie, eBClosure.Placket, eBClosure.ZipperLK
                            ResetBackClosureOption()
                    End Select
                Case "Bib Top", "Bustier"
                    EnableBackClosures(False)
                    BClosureBtns(eBClosure.None).Enabled = True
                    BClosureBtns(eBClosure.ZipperBK).Enabled = True
                    Select Case udtStyle.BClosure
                        Case eBClosure.Tie, eBClosure.Placket, eBClosure.ZipperLK
                            ResetBackClosureOption()
                    End Select
                ' These styles lock all back closures and reset the option. Outside style loading,
                ' EnableBackClosures has already reset it once, so this second call matters mainly
                ' while loading.
                Case "Bolero Vest", "Wrap Dress", "Tie Front", "Shrug", "Bolero", "Belted", "Bias Cut Slip", "Hoodie", "Asymmetrical", "Hooded Wrap", "Empire Sundress", "Camisole", "Empire Peasant", "Chemise", "Kimono Robe", "Evening Cloak", "Layered Cape", "Crossover Wrap", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Dress Shirt", "Pinafore Vest", "Yoked Swing", "One Shoulder", "Overalls", "Jeans", "Classic Vest", "Scarf Wrap"
                    EnableBackClosures(False)
                    ResetBackClosureOption()
                Case "Waistband"
                    ' Waistband allows the back zipper, Tie and Placket. A stored None or LK
                    ' zipper becomes Back Zipper, with its radio button checked directly by code
                    ' index.
                    EnableBackClosures(False)
                    BClosureBtns(eBClosure.ZipperBK).Enabled = True
                    BClosureBtns(eBClosure.Tie).Enabled = True
                    BClosureBtns(eBClosure.Placket).Enabled = True
                    Select Case udtStyle.BClosure
                        Case eBClosure.None, eBClosure.ZipperLK
                            udtStyle.BClosure = eBClosure.ZipperBK
                            udtStyleText.BClosure = "Back Zipper"
                            BClosureBtns(udtStyle.BClosure).Checked = True
                    End Select
                Case "Sundress", "Off Shoulder", "Halter", "Strapless", "Strapped", "Tie Top"
                    ' Strapped and shoulderless styles allow everything except Tie and the LK
                    ' zipper. Either of those is reset.
                    EnableBackClosures(True)
                    BClosureBtns(eBClosure.Tie).Enabled = False
                    BClosureBtns(eBClosure.ZipperLK).Enabled = False
                    Select Case udtStyle.BClosure
                        Case eBClosure.Tie, eBClosure.ZipperLK
                            ResetBackClosureOption()
                    End Select
                Case "Victorian"
                    ' Victorian allows only Placket and the back zipper. None, Tie and the LK
                    ' zipper are reset.
                    EnableBackClosures(False)
                    BClosureBtns(eBClosure.Placket).Enabled = True
                    BClosureBtns(eBClosure.ZipperBK).Enabled = True
                    Select Case udtStyle.BClosure
                        Case eBClosure.None, eBClosure.Tie, eBClosure.ZipperLK
                            ResetBackClosureOption()
                    End Select
                Case Else
                    ' Other styles fall back on the front neckline. The listed special necklines
                    ' lock all back closures. Codes 20, 22, 23, 34, 35 and RectTab allow all but
                    ' Tie and the LK zipper, and either of those is cleared to None. Any other
                    ' neckline enables back closures only for back neckline codes 1 and 17;
                    ' otherwise the buttons are left as they were.
                    Select Case udtStyle.FNeckline
                        Case eFNeckline.PushUp, eFNeckline.TwoInOne, eFNeckline.ElasticYoke, eFNeckline.OffSet, eFNeckline.Surplice, eFNeckline.Keyhole, eFNeckline.VictBodice
                            EnableBackClosures(False)
                        Case 20, 22, 23, 34, 35, eFNeckline.RectTab
                            EnableBackClosures(True)
                            BClosureBtns(eBClosure.Tie).Enabled = False
                            BClosureBtns(eBClosure.ZipperLK).Enabled = False
                            '12/21/08
                            If udtStyle.BClosure = eBClosure.Tie Or udtStyle.BClosure = eBClosure.ZipperLK Then
                                udtStyle.BClosure = eBClosure.None
                                udtStyleText.BClosure = "No Closure"
                                BClosureBtns(udtStyle.BClosure).Checked = True
                            End If
                        Case Else
                            Select Case udtStyle.BNeckline
                                Case 1, 17
                                    EnableBackClosures(True)
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the closure buttons at indices 0, 1, 2, 3, 5, 7 and 8 to bEnabled, then applies
    ''' neckline rules that only ever disable. True therefore does not mean every button ends
    ''' enabled. Checked case by case, Button and ButtonPlacket keep the bEnabled value only for
    ''' neckline codes 1 and 33, because every other case disables both.
    ''' </summary>
    Friend Sub EnableFrontClosures(ByVal bEnabled As Boolean)
        Try
            'all buttons
            UClosureBtns(0).Enabled = bEnabled
            UClosureBtns(1).Enabled = bEnabled
            UClosureBtns(2).Enabled = bEnabled
            UClosureBtns(3).Enabled = bEnabled
            UClosureBtns(5).Enabled = bEnabled
            UClosureBtns(7).Enabled = bEnabled
            UClosureBtns(8).Enabled = bEnabled
            ' For garment type 4, the modesty panel follows bEnabled and CenterZipper is disabled
            ' even when bEnabled is True.
            If giGarmentType = 4 Then UClosureBtns(eUClosure.ModestyPanel).Enabled = bEnabled
            If giGarmentType = 4 Then UClosureBtns(eUClosure.CenterZipper).Enabled = False
            ' The button combo follows the stored closure as it stands before the neckline rules
            ' below run. It is on only for single breasted, double breasted and button placket.
            Select Case udtStyle.UClosure
                Case eUClosure.SingleBreasted, eUClosure.DoubleBreasted, eUClosure.ButtonPlacket
                    cmbButton.Enabled = True
                Case Else
                    cmbButton.Enabled = False
            End Select
            Select Case udtStyle.FNeckline
                ' Codes 1 and 33 have an empty Case, so they keep exactly what bEnabled set.
                Case 1, 33
                Case eFNeckline.Sweetheart, 4, eFNeckline.StraightAcross, 22, 23, 35, eFNeckline.SortOfScallop
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    'reset button
                    Select Case udtStyle.UClosure
                        Case eUClosure.Button, eUClosure.ButtonPlacket
                            '12/20/08
                            ResetFrontClosureOption()
                    End Select
                ' These two necklines additionally bar Double Breasted. A stored Double Breasted
                ' is reset along with the button options.
                Case 34, eFNeckline.RectTab
                    '12/21/08
                    'rectangular tab is only for 57
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    'reset button
                    Select Case udtStyle.UClosure
                        Case eUClosure.DoubleBreasted, eUClosure.Button, eUClosure.ButtonPlacket
                            '12/20/08
                            ResetFrontClosureOption()
                    End Select
                ' Scoop and Infinity disable eight options and reset the front closure
                ' unconditionally, not only when the stored one is barred.
                Case eFNeckline.Scoop, eFNeckline.Infinity
                    UClosureBtns(eUClosure.None).Enabled = False
                    UClosureBtns(eUClosure.Zipper).Enabled = False
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = False
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    UClosureBtns(eUClosure.ModestyPanel).Enabled = False
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    ResetFrontClosureOption()
                ' Square boat bars both breasted and both button options and always resets,
                ' leaving None, the zippers and the modesty panel.
                Case eFNeckline.SquareBoat
                    'not single breasted
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = False
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    ResetFrontClosureOption()
                ' These necklines bar Double Breasted and both button options. They reset only
                ' when the stored closure is one of those.
                Case eFNeckline.Bateau, eFNeckline.BoatNeck, eFNeckline.PeakedRound, eFNeckline.Square, eFNeckline.VictSquare, eFNeckline.Spiked, eFNeckline.DipSemiRound, eFNeckline.Slope, eFNeckline.Trapezoid
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.DoubleBreasted, eUClosure.Button, eUClosure.ButtonPlacket
                            ResetFrontClosureOption()
                    End Select
                ' Push-up and two-in-one necklines bar None, CenterZipper and the button options.
                ' They reset only when one of those is stored.
                Case eFNeckline.PushUp, eFNeckline.TwoInOne
                    UClosureBtns(eUClosure.None).Enabled = False
                    UClosureBtns(eUClosure.CenterZipper).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    Select Case udtStyle.UClosure
                        Case eUClosure.None, eUClosure.CenterZipper, eUClosure.Button, eUClosure.ButtonPlacket
                            ResetFrontClosureOption()
                    End Select
                ' These necklines leave only None and CenterZipper among the named options, and
                ' always reset.
                Case 8, eFNeckline.ElasticYoke, eFNeckline.OffSet, 20, 21
                    'sundress can not be V
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = False
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    UClosureBtns(eUClosure.Zipper).Enabled = False
                    UClosureBtns(eUClosure.ModestyPanel).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    ResetFrontClosureOption()
                Case 24, 25
                    UClosureBtns(eUClosure.SingleBreasted).Enabled = False
                    UClosureBtns(eUClosure.DoubleBreasted).Enabled = False
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    ResetFrontClosureOption()
                ' Any neckline not listed above still loses the two button options. It resets only
                ' when one of them is stored.
                Case Else
                    UClosureBtns(eUClosure.Button).Enabled = False
                    UClosureBtns(eUClosure.ButtonPlacket).Enabled = False
                    '12/29/08
                    If udtStyle.UClosure = eUClosure.Button Or udtStyle.UClosure = eUClosure.ButtonPlacket Then
                        '12/20/08
                        ResetFrontClosureOption()
                    End If
            End Select
            ' ActiveWear re-opens None and CenterZipper after the neckline rules. Those two stay
            ' selectable whatever the neckline, even when bEnabled is False.
            Select Case giGarmentType
                Case eGarmentType.ActiveWear
                    UClosureBtns(eUClosure.None).Enabled = True
                    UClosureBtns(eUClosure.CenterZipper).Enabled = True
            End Select
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets all five back closure buttons to the same state. Disabling resets the stored back
    ''' closure except while a style is loading, so a loaded BClosure survives. A train-back style
    ''' resets it on every call, whether enabling or disabling.
    ''' </summary>
    Friend Sub EnableBackClosures(ByVal bEnabled As Boolean)
        Try
            BClosureBtns(eBClosure.None).Enabled = bEnabled
            BClosureBtns(eBClosure.ZipperBK).Enabled = bEnabled
            BClosureBtns(eBClosure.Tie).Enabled = bEnabled
            BClosureBtns(eBClosure.Placket).Enabled = bEnabled
            BClosureBtns(eBClosure.ZipperLK).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                '12/20/08 added
                ResetBackClosureOption()
            End If
            '2/1/10
            If udtStyle.TrainStyle = eTrainStyle.TrainBack Then ResetBackClosureOption()
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
End Module
