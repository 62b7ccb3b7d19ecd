' Keeps a garment style's neckline codes in udtStyle consistent with its closures, collar, yokes,
' back neckline and neck measurement combos, and enables or disables the matching form buttons.
' SetFrontNeckStyles and SetBackNeckStyles run after a neckline changes. They force paired codes,
' reset options that no longer fit, and then call the other ...ByStyle routines to re-enable
' dependent sections. The gbSet... flags mark a section as being set; for example,
' SetFrontNeckStyles skips EnableBackNecklinesByStyle while gbSetBackNeck is True. gbLoadStyle
' suppresses the forced pairings while a saved style loads, and SetNecklinesForLoadStyle applies
' the companion codes without touching buttons. EnableNecklineCombos runs near the end of most
' paths and decides which depth, width and neck point combos stay editable.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Module modNecklineNavigation

    Friend Sub SetFrontNeckStyles()
        Try
            ' The flag stays raised until every dependent update below has run, and it is cleared
            ' just before the Catch.
            gbSetFrontNeck = True
            'Verify Necklines are Compatible with Back Neckline

            If gbLoadStyle = False And udtStyle.FNeckline = 21 Then udtStyle.BNeckline = 17
            If gbLoadStyle = False And udtStyle.BNeckline = 17 And udtStyle.FNeckline <> 21 Then ResetBackNecklineOption()
            If gbLoadStyle = False And udtStyle.FNeckline = 22 Then udtStyle.BNeckline = 16
            If gbLoadStyle = False And udtStyle.BNeckline = 16 And udtStyle.FNeckline <> 22 Then ResetBackNecklineOption()

            Select Case udtStyle.BNeckline
                Case 4, 10, 11, 13 : ResetBackNecklineOption()
            End Select

            'Verify Closures are Compatible with Style - if not, reset option

            Select Case udtStyle.UClosure
                ' Each closure code is tied to one front neckline: 13 to 13, 12 to 30, 11 to 29
                ' and 14 to 14. The front-code Select below also sets the closure from the front,
                ' so the pairing holds in both directions.
                Case 13 : If Not udtStyle.FNeckline = 13 Then ResetFrontClosureOption()
                Case 12 : If Not udtStyle.FNeckline = 30 Then ResetFrontClosureOption()
                Case 11 : If Not udtStyle.FNeckline = 29 Then ResetFrontClosureOption()
                Case 14 : If Not udtStyle.FNeckline = 14 Then ResetFrontClosureOption()
            End Select

            ' The collar is reset unconditionally here. Front codes 11 and 12 then pick Notched or
            ' Shawl again further down.
            ResetCollarOption()

            ' A dependent section is refreshed only when its own gbSet flag is False. This keeps a
            ' section that is in the middle of being set from being re-enabled underneath it.
            If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            If gbSetBackClosure = False Then EnableBackClosuresByStyle()
            If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()

            ' Hem shape is also skipped for giGarmentType 5.
            If gbSetHemShape = False And giGarmentType <> 5 Then EnableHemShapeByStyle()
            If gbSetHemTreatment = False Then EnableHemlineTreatmentByStyle()
            EnableHemSweepByStyle()

            ' For the five listed styles, front necklines 1, 4, 7 and 21 always allow a front
            ' yoke. The second group allows one only when YokeStyle is 2 or 3. Any other front
            ' neckline clears the yoke. For the first two groups with other styles, the checkbox's
            ' enabled state is left as it was.
            Select Case udtStyle.FNeckline
                Case 1, 4, 7, 21
                    Select Case udtStyleText.UStyle
                        Case "Classic", "Sleeveless", "Tee Shirt", "Dolman", "Sundress"
                            chkFYoke.Enabled = True
                    End Select

                Case 2, 3, 5, 6, 15, 16, 17, 19, 26, 27, 28
                    Select Case udtStyleText.UStyle
                        Case "Classic", "Sleeveless", "Tee Shirt", "Dolman", "Sundress"
                            If udtStyle.YokeStyle = 2 Or udtStyle.YokeStyle = 3 Then chkFYoke.Enabled = True
                    End Select
                Case Else
                    udtStyle.FYoke = False
                    chkFYoke.Checked = False
            End Select

            ' Applies the companion values each front neckline implies, mirroring
            ' SetNecklinesForLoadStyle but also changing controls.
            Select Case udtStyle.FNeckline

                Case 21 : udtStyle.BNeckline = 17
                Case 29 : udtStyle.UClosure = 11 : udtStyle.LClosure = 11 : udtStyleText.UClosure = "Vee Front" : udtStyleText.LClosure = "Vee Front" : cmbFNeckDepth.Enabled = True : cmbNeckWidth.Enabled = True : cmbFHemDepth.Enabled = True
                Case 30 : udtStyle.UClosure = 12 : udtStyle.LClosure = 12 : udtStyleText.UClosure = "Diagonal" : udtStyleText.LClosure = "Diagonal"
                Case 17 : udtStyle.BNeckline = 4
                Case 4 : udtStyle.BNeckline = 4
                ' Front 15 and front 7 force back 11 and back 10 respectively. They also block
                ' back closure button 4, resetting an existing back closure 4.
                Case 15 : udtStyle.BNeckline = 11 : BClosureBtns(4).Enabled = False : If udtStyle.BClosure = 4 Then ResetBackClosureOption()
                Case 7 : udtStyle.BNeckline = 10 : BClosureBtns(4).Enabled = False : If udtStyle.BClosure = 4 Then ResetBackClosureOption()
                ' On a single-line If, every statement after Then is conditional. So both the code
                ' and the "Notched" text are set only when CollarStyle is not 28.
                Case 11 : If Not udtStyle.CollarStyle = 28 Then udtStyle.CollarStyle = 26 : udtStyleText.CollarStyle = "Notched"
                Case 12 : udtStyle.CollarStyle = 27 : udtStyleText.CollarStyle = "Shawl"
                Case 34, 35 : cmbCollar.Enabled = True
                Case 13 : udtStyle.UClosure = 13 : udtStyleText.UClosure = "Surplice" : udtStyle.LClosure = 13 : udtStyleText.LClosure = "Surplice"
                Case 14 : udtStyle.UClosure = 14 : udtStyleText.UClosure = "Band" : udtStyle.LClosure = 14 : udtStyleText.LClosure = "Band"
                Case 22 : udtStyle.BNeckline = 16
                Case 23 : udtStyle.BNeckline = 13
            End Select

            ' Collar width and neck depth are recomputed after the codes settle.
            ' EnableNecklineCombos comes last so it reads the final FNeckline and BNeckline.
            ChangeCollarWidth()
            ChangeFrontNeckDepth()
            AllFormSettings.EnableNeckShape()
            EnableNecklineCombos()

            ' Syncs the collar list selection with any collar text changed above.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            gbSetFrontNeck = False

        Catch ex As Exception
            ' Reflection supplies the current method's name, so the error report names this
            ' routine.
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub SetBackNeckStyles()
        Try
            ' Marks back-neck work in progress, so SetFrontNeckStyles-style callers skip
            ' EnableBackNecklinesByStyle meanwhile.
            gbSetBackNeck = True
            Select Case udtStyle.BNeckline
                Case 1 : EnableBackClosuresByStyle()
                ' Back codes 2, 3, 5 and 6 block back closure buttons 2 and 4 and reset a closure
                ' already on 2 or 4. Back 7 and 14 disable every back closure. Back 4 changes
                ' nothing here.
                Case 2, 3, 5, 6 : EnableBackClosuresByStyle() : BClosureBtns(4).Enabled = False : BClosureBtns(2).Enabled = False : Select Case udtStyle.BClosure : Case 2, 4 : ResetBackClosureOption() : End Select
                Case 7, 14 : AllFormSettings.EnableBackClosures(False)
                Case 4
            End Select

            ' Back necklines 7 and 14 also rule out a back yoke. Every other code lets
            ' EnableYokesByStyle decide.
            Select Case udtStyle.BNeckline
                Case 7, 14
                    chkBYoke.Enabled = False : chkBYoke.Checked = False : udtStyle.BYoke = False
                Case Else
                    EnableYokesByStyle()
            End Select

            ' Front closures are refreshed only when no collar is chosen (CollarStyle 0).
            If gbSetFrontClosure = False And udtStyle.CollarStyle = 0 Then EnableFrontClosuresByStyle()
            If gbSetBackClosure = False Then EnableBackClosuresByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
            ChangeBackNeckDepth()
            EnableNecklineCombos()
            gbSetBackNeck = False

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub EnableFrontNecklinesByStyle()
        ' Starts True, and each listed style below turns it off.
        Dim bEnableFrontNeck As Boolean = True
        Try
            'Disable Necklines not compatible with style
            Select Case udtStyleText.UStyle
                Case "Dress Shirt", "Ballerina", "Bandeau", "Belted", "Wrap", _
                    "Tie Top", "Bib Top", "Jeans", "Shrug", "Overalls", _
                    "Warm Up", "Hoodie", "Hooded Wrap", "Capelet"
                    bEnableFrontNeck = False
                Case "Bolero Vest", "Bolero", "Scarf Wrap", "Layered Cape", "Pleated Shrug", _
                    "Petal Capelet", "Cloak"
                    ' NeckWidth is kept in base units and shown multiplied by udtGlobal.dUnits,
                    ' rounded to RoundUnits digits. For example, width 1 with dUnits 2 and
                    ' RoundUnits 1 displays "2".
                    bEnableFrontNeck = False : udtSetting.NeckWidth = 1 : cmbNeckWidth.Text = Math.Round(udtSetting.NeckWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                Case "Peasant"
                    bEnableFrontNeck = False : udtSetting.FNeckDepth = 0.5 : cmbFNeckDepth.Text = Math.Round(udtSetting.FNeckDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                ' Sundress fixes the front neckline at 22 ("Straight"). That code later drives
                ' EnableNecklineCombos to zero the neck width.
                Case "Sundress" : bEnableFrontNeck = False : udtStyle.FNeckline = 22 : udtStyleText.FNeckline = "Straight"
            End Select

            ' A front yoke on seam 4 locks the neckline list whatever the style.
            ' EnableNecklinesForYokes likewise resets the front neckline for seam 4.
            If udtStyle.FYoke = True And udtStyle.YokeSeam = 4 Then
                lstFNeckStyles.Enabled = False
            Else
                lstFNeckStyles.Enabled = bEnableFrontNeck
            End If
            If bEnableFrontNeck = False Then ResetFrontNecklineOption()
            ChangeFrontNeckDepth()
            EnableNecklineCombos()
            AllFormSettings.EnableNeckShape()
            AllFormSettings.EnableShoulderPlacketByStyle()

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            ' Errors here are reported without a dialog.
            GeneralErrorNoDialog(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub EnableBackNecklinesByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Classic", "Weskit", "Sleeveless", "Box", "Panel", "Tee Shirt", _
                    "Criss Cross", "Puzzle", "Deco"
                    'enables all necklines except plunge, squared
                    Select Case udtStyle.FNeckline
                        ' In this style group, front codes 8, 21, 22, 23 and 34 disable all back
                        ' neckline buttons. Front 35 only refreshes the neck shape. Any other
                        ' front enables the buttons unless a back yoke is set.
                        Case 8, 21, 22, 23, 34 : EnableBackNecklines(False)
                        Case 35 : AllFormSettings.EnableNeckShape()
                        Case Else : If Not udtStyle.BYoke Then EnableBackNecklines(True)
                    End Select

                Case "Peplum", "Crop Top", "Capelet", "Swing Cape", "Cropped", _
                    "Cape", "Tank", "Swing", "Tent", "Waistband", "Dolman", "Kimono", _
                    "Jumper", "Scarf Wrap", "Tail Coat"
                    'enables all necklines except plunge, squared, and crew
                    Select Case udtStyle.FNeckline
                        ' In this group, the excluded front codes leave the back buttons as they
                        ' were rather than disabling them.
                        Case 8, 21, 22, 23, 34
                        Case Else : EnableBackNecklines(True)
                    End Select

                Case "Ballerina", "Sundress", "Halter", "Layered Cape", "Pleated Shrug", "Petal Capelet" : EnableBackNecklines(False)
                Case "Cloak", "Bolero Vest", "Dress Shirt", "Raglan", "Peasant", "Wrap", "Tie Top", "Bib Top", "Jeans", "Bolero", "Shrug", "Overlapped Shrug", "Overalls", "Warm Up", "Hoodie", "Hooded Wrap", "Motorcycle", "Pinafore", "Formal Vest" : EnableBackNecklines(False)
                Case "Tie Front", "Casual Shirt", "Casual", "Caftan", "Classic Vest", "Oversized Shirt", "Leotard", "Skirted Leotard", "Bodysuit"
                    ' These styles allow every back neckline except 7 and 14, and an existing 7 or
                    ' 14 is reset.
                    EnableBackNecklines(True) : BNeckBtns(14).Enabled = False : BNeckBtns(7).Enabled = False : Select Case udtStyle.BNeckline : Case 7, 14 : ResetBackNecklineOption() : End Select
            End Select

            Select Case udtStyle.FNeckline
                ' Front codes are applied after the style pass, so they override it. Front 4, 12,
                ' 14, 17, 19, 34 and 35 lock the back buttons and reset the back neckline. Front
                ' 21 locks them but keeps the back neckline, which SetFrontNeckStyles pairs to 17.
                Case 4, 12, 14, 17, 19, 34, 35
                    BNeckBtns(1).Enabled = False : BNeckBtns(2).Enabled = False : BNeckBtns(3).Enabled = False : BNeckBtns(5).Enabled = False : BNeckBtns(6).Enabled = False
                    BNeckBtns(4).Enabled = False : BNeckBtns(14).Enabled = False : BNeckBtns(7).Enabled = False
                    ResetBackNecklineOption()
                Case 21 : BNeckBtns(1).Enabled = False : BNeckBtns(2).Enabled = False : BNeckBtns(3).Enabled = False : BNeckBtns(5).Enabled = False : BNeckBtns(6).Enabled = False
                    BNeckBtns(4).Enabled = False : BNeckBtns(14).Enabled = False : BNeckBtns(7).Enabled = False

            End Select

            AllFormSettings.EnableNeckShape()
            EnableNecklineCombos()

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub EnableFrontNecklines()
        Try
            AllFormSettings.EnableShoulderPlacketByStyle()
            EnableNecklineCombos()
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    Friend Sub EnableBackNecklines(ByVal bEnabled As Boolean)
        Dim sStyle As String
        Try
            ' Toggles buttons 1 to 7 and 14. Buttons 8 and 9 are touched only by the front-code
            ' block below.
            BNeckBtns(1).Enabled = bEnabled
            BNeckBtns(2).Enabled = bEnabled
            BNeckBtns(3).Enabled = bEnabled
            BNeckBtns(5).Enabled = bEnabled
            BNeckBtns(6).Enabled = bEnabled
            BNeckBtns(4).Enabled = bEnabled
            BNeckBtns(14).Enabled = bEnabled
            BNeckBtns(7).Enabled = bEnabled
            ' When disabling outside a load, Sundress keeps its back neckline only for fronts 7,
            ' 15, 22 and 23 or the 21/17 pair. Every other front resets it.
            If bEnabled = False And gbLoadStyle = False Then
                sStyle = udtStyleText.UStyle
                Select Case sStyle
                    Case "Sundress"
                        Select Case udtStyle.FNeckline
                            Case 7, 15, 22, 23
                            Case Else
                                If gbLoadStyle = False Then
                                    If udtStyle.FNeckline = 21 And udtStyle.BNeckline = 17 Then
                                    Else
                                        ResetBackNecklineOption()
                                    End If
                                End If
                        End Select
                End Select
            End If
            ' Raglan always gets back buttons 1, 2, 3 and 6 back. This holds even after
            ' EnableBackNecklinesByStyle calls this routine with False for Raglan.
            Select Case udtStyleText.UStyle
                Case "Raglan" : BNeckBtns(1).Enabled = True : BNeckBtns(2).Enabled = True : BNeckBtns(3).Enabled = True : BNeckBtns(6).Enabled = True
            End Select

            ' These front codes override both blocks above, including the Raglan re-enable. They
            ' lock all ten listed buttons and reset the back neckline.
            Select Case udtStyle.FNeckline
                Case 4, 7, 11, 12, 14, 15, 17, 19, 21, 22, 23, 34, 35
                    bEnabled = False
                    BNeckBtns(1).Enabled = bEnabled
                    BNeckBtns(2).Enabled = bEnabled
                    BNeckBtns(3).Enabled = bEnabled
                    BNeckBtns(5).Enabled = bEnabled
                    BNeckBtns(6).Enabled = bEnabled
                    BNeckBtns(4).Enabled = bEnabled
                    BNeckBtns(14).Enabled = bEnabled
                    BNeckBtns(8).Enabled = bEnabled
                    BNeckBtns(9).Enabled = bEnabled
                    BNeckBtns(7).Enabled = bEnabled
                    ResetBackNecklineOption()
            End Select

            EnableNecklineCombos()
        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sFunctionName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each yoke seam allows only certain front necklines, and any other front is reset. For
    ''' example, seam 2 with front 2 resets, while seam 2 with front 3 stays. Seam 4 always resets,
    ''' and seams not listed change nothing.
    ''' </summary>
    Friend Sub EnableNecklinesForYokes()
        EnableFrontNecklines()
        Select Case udtStyle.YokeSeam
            Case 1
                Select Case udtStyle.FNeckline
                    Case 1, 4, 21
                    Case Else : ResetFrontNecklineOption()
                End Select

            Case 3
                Select Case udtStyle.FNeckline
                    Case 1, 2, 3, 4, 5, 6, 16, 17, 21, 28
                    Case Else : ResetFrontNecklineOption()
                End Select

            Case 2
                Select Case udtStyle.FNeckline
                    Case 1, 3, 4, 16, 17, 21, 28
                    Case Else : ResetFrontNecklineOption()
                End Select

            Case 5
                Select Case udtStyle.FNeckline
                    Case 1, 2, 3, 4, 5, 6, 16, 17, 28
                    Case Else : ResetFrontNecklineOption()
                End Select

            Case 4 : ResetFrontNecklineOption()
        End Select

        'Verify that Back Neckline is compatible with Yoke

        If udtStyle.BYoke Then
            ' A back yoke rules out back necklines 7 and 14, the same pair SetBackNeckStyles
            ' treats as yoke-incompatible.
            BNeckBtns(14).Enabled = False : BNeckBtns(7).Enabled = False
            Select Case udtStyle.BNeckline
                Case 7, 14 : ResetBackNecklineOption()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works in passes where later passes override earlier ones: front code, then back code, then
    ''' style, then neck point. For example, Sundress with front 22 first gets width 0 and a
    ''' disabled width combo. It is then reconfirmed by the Sundress line and ends with
    ''' ResetNeckPoint(False).
    ''' </summary>
    Friend Sub EnableNecklineCombos()
        Select Case udtStyle.FNeckline
            Case 21
                cmbFNeckDepth.Enabled = False : cmbBNeckDepth.Enabled = False
            Case 22
                ' The width is zeroed in both the setting and the combo text, so the stored value
                ' and the display agree.
                ResetNeckPoint(False) : cmbFNeckDepth.Enabled = True : cmbNeckPoint.Enabled = False : cmbNeckWidth.Enabled = False : udtSetting.NeckWidth = 0 : cmbNeckWidth.Text = "0"
            Case 29
                cmbFNeckDepth.Enabled = False : cmbNeckPoint.Enabled = True : cmbNeckWidth.Enabled = True
            Case 14
                ResetNeckPoint(False) : cmbFNeckDepth.Enabled = True : cmbNeckWidth.Enabled = True : cmbNeckPoint.Enabled = False
            Case 13
                ResetNeckPoint(False) : cmbFNeckDepth.Enabled = False : cmbNeckPoint.Enabled = False : cmbNeckWidth.Enabled = True
            Case 20
                ResetNeckPoint(False) : cmbFNeckDepth.Enabled = False : cmbNeckWidth.Enabled = False : cmbNeckPoint.Enabled = False : udtSetting.NeckWidth = 0 : cmbNeckWidth.Text = "0"
            Case 4, 7, 15, 23 : ResetNeckPoint(False) : cmbFNeckDepth.Enabled = False : cmbNeckWidth.Enabled = False : cmbNeckPoint.Enabled = False
            Case Else : cmbFNeckDepth.Enabled = True : cmbNeckWidth.Enabled = True : cmbNeckPoint.Enabled = True
        End Select

        ' The back-code pass only ever enables back depth. Disabling comes from the front-code and
        ' style passes.
        Select Case udtStyle.BNeckline
            Case 1, 2, 3, 5, 6, 7, 14, 16 : cmbBNeckDepth.Enabled = True
        End Select

        'Set Front neck points for Ballerina, Sundress, and Bandeau styles
        Select Case udtStyleText.UStyle
            Case "Sundress" : ResetNeckPoint(False) : cmbFNeckDepth.Enabled = True : cmbBNeckDepth.Enabled = False : cmbNeckWidth.Enabled = False : cmbNeckPoint.Enabled = False
            Case "Ballerina" : ResetNeckPoint(False) : cmbFNeckDepth.Enabled = False : cmbBNeckDepth.Enabled = False : cmbNeckWidth.Enabled = True : cmbNeckPoint.Enabled = False
            Case "Bandeau", "Wrap", "Tie Top", "Bib Top", "Shrug", _
                "Overalls", "Peasant", "Warm Up", "Hoodie", "Hooded Wrap", _
                "Bolero Vest", "Bolero", "Scarf Wrap", "Layered Cape", _
                "Pleated Shrug", "Petal Capelet", "Cloak"
                ResetNeckPoint(False) : cmbFNeckDepth.Enabled = False : cmbBNeckDepth.Enabled = False : cmbNeckWidth.Enabled = False : cmbNeckPoint.Enabled = False
        End Select

        'Neck Point Csuz Lst for Front Neck Drop only styles

        Select Case udtStyleText.UStyle
            ' Front-drop-only styles end with the neck point reset to False. Every other style
            ' ends with ResetNeckPoint(True), which outranks any False call made in the earlier
            ' passes.
            Case "Sundress", "Halter", "Poncho", "Cape", "Oversized", "Casual Shirt", "Casual", "Caftan", "Oversized Shirt", "Tie Front", "Pinafore", "Dolman", "Raglan", "Kimono", "Peasant", "Hoodie", "Hooded Wrap", "Warm Up", "Shrug", "Layered Cape", "Crossover Wrap", "Deco Cape", "Pleated Shrug", "Petal Capelet", "Cloak"
                ResetNeckPoint(False) : Return
            Case Else
                ResetNeckPoint(True)
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same front-to-companion code mapping as SetFrontNeckStyles, but without
    ''' disabling buttons or resetting options. It additionally sets the back neckline text to
    ''' "Crew" for front 21.
    ''' </summary>
    Friend Sub SetNecklinesForLoadStyle()
        Select Case udtStyle.FNeckline
            Case 21 : udtStyle.BNeckline = 17 : udtStyleText.BNeckline = "Crew"
            Case 29 : udtStyle.UClosure = 11 : udtStyle.LClosure = 11 : udtStyleText.UClosure = "Vee Front" : udtStyleText.LClosure = "Vee Front"
            Case 30 : udtStyle.UClosure = 12 : udtStyle.LClosure = 12 : udtStyleText.UClosure = "Diagonal" : udtStyleText.LClosure = "Diagonal"
            Case 17 : udtStyle.BNeckline = 4
            Case 4 : udtStyle.BNeckline = 4
            Case 15 : udtStyle.BNeckline = 11
            Case 7 : udtStyle.BNeckline = 10
            Case 11 : If Not udtStyle.CollarStyle = 28 Then udtStyle.CollarStyle = 26 : udtStyleText.CollarStyle = "Notched"
            Case 12 : udtStyle.CollarStyle = 27 : udtStyleText.CollarStyle = "Shawl"
            Case 34, 35 : cmbCollar.Enabled = True
            Case 13 : udtStyle.UClosure = 13 : udtStyleText.UClosure = "Surplice" : udtStyle.LClosure = 13 : udtStyleText.LClosure = "Surplice"
            Case 14 : udtStyle.UClosure = 14 : udtStyleText.UClosure = "Band" : udtStyle.LClosure = 14 : udtStyleText.LClosure = "Band"
            Case 22 : udtStyle.BNeckline = 16
            Case 23 : udtStyle.BNeckline = 13
            ' These listed front codes leave the style unchanged, just as any unlisted code does.
            Case 5
            Case 6
            Case 8
            Case 9
            Case 10
            Case 16
            Case 18
            Case 19
            Case 20
            Case 31
            Case 32
            Case 33
        End Select
    End Sub

End Module
