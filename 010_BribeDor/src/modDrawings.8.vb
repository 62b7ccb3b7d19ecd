' Chooses named drawing symbols from the current garment style and places each one at the grid
' point dpP0 by calling PlaceDrawingSymbolBP. Each routine reads style selections from udtStyle
' and udtStyleText, such as pocket type, dart type, collar, armhole, waist fit, hemline sweep and
' sleeve style. It maps them to a symbol name held in the shared SymbolName variable, and several
' routines place more than one symbol in a fixed order. The three dart and side-shape routines
' first pass iLength, sLength and sPantLeg to GetDrawingLength and then branch on those values. A
' selection that matches no case places nothing and gives no error.
Imports CADEngine
Imports BribeDor.modMeasurementData
Imports BribeDor.modStructures
Imports System.Math
Imports DevExpress.Office
Imports DevExpress.Utils
Imports System.Data.SqlServerCe
Imports DevExpress.XtraPrinting
Imports FocusedTextBox
Partial Module modDrawings

    'MM01
    Friend Sub GetPantsPocketDrawing()

        'Purpose: Place pant pocket symbol drawing - Called from Sub FormFactorDarts2
        'Grid Points: DpP0 = Related to Main Notches

        'MM01.1
        'Place Left Pocket Symbol

        Select Case udtStyleText.LPocket

            ' Most pocket types here have two symbols: the HipHugger-prefixed one when LStyle is
            ' "Classic Jeans" or "Hip Huggers", and the plain one for every other LStyle. Welt is
            ' the only type that ignores LStyle.
            Case "Front Hip"
                ' Or does not short-circuit, so both string comparisons always run; the result is
                ' the same as OrElse because neither comparison has side effects.
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    ' Example: LPocket "Front Hip" with LStyle "Hip Huggers" places
                    ' HipHuggerFrontHip, while the same pocket with any other LStyle, including an
                    ' empty one, places FrontHip.
                    SymbolName = "HipHuggerFrontHip"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FrontHip"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Zip Pouch"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerZipPouch"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    ' The plain zip pouch symbol carries an L prefix, "LZipPouch", unlike the
                    ' plain names in the other branches; GetLowerPocketDrawing uses the same name.
                    SymbolName = "LZipPouch"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Welt"
                ' The welt symbol is the same for every LStyle, so hip-hugger styles get no
                ' separate welt drawing.
                SymbolName = "LWelt"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Slash"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerSlashPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "SlashPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' "Inseam" and "Control" share one case, so a Control pocket is drawn with the inseam
            ' symbols.
            Case "Inseam", "Control"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerInseamPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "InseamPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Trouser"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerTrouserPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "TrouserPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Western"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerWesternPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "WesternPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case "Scoop"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerScoopPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "ScoopPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' If LPocket matches none of these strings, nothing is placed, and SymbolName keeps
            ' whatever value it held before this call.
            Case "Jeans"
                If udtStyleText.LStyle = "Classic Jeans" Or
                   udtStyleText.LStyle = "Hip Huggers" Then
                    SymbolName = "HipHuggerJeansPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "JeansPocket"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

        End Select

    End Sub

    'MM02
    Friend Sub GetLowerPocketDrawing()

        'Purpose: Place pant pocket symbol drawing - Called from Sub FormFactorDarts2
        'Grid Points: DpP0 = Related to Main Notches

        'MM02.1
        'Place Left Pocket Symbol

        Select Case udtStyleText.LPocket

            ' Unlike GetPantsPocketDrawing, this routine ignores LStyle. Zip Pouch, Welt and Slash
            ' each map to a single symbol, while the remaining pocket types vary by
            ' udtStyle.WaistFit.
            Case "Zip Pouch"
                SymbolName = "LZipPouch"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Welt"
                SymbolName = "LWelt"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Slash"
                SymbolName = "SlashPocket"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case "Front Hip"
                ' WaistFit 1 uses the Jmp-prefixed name, 2 the JmpSemiFitted name and 3 the
                ' JmpUnfitted name. Any other WaistFit value, including 0, places no pocket
                ' symbol.
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "JmpFrontHip"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "JmpSemiFittedFrontHip"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "JmpUnfittedFrontHip"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' As in GetPantsPocketDrawing, "Control" is drawn with the inseam symbols, here chosen
            ' by waist fit.
            Case "Inseam", "Control"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "JmpInseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "JmpSemiFittedInseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "JmpUnfittedInseamPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Trouser, Western, Scoop and Jeans share one pattern. WaistFit 1 places the same
            ' plain name that GetPantsPocketDrawing uses for non-hip-hugger styles, and 2 and 3
            ' add the SemiFitted or Unfitted prefix.
            Case "Trouser"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "TrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SemiFittedTrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "UnfittedTrouserPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Western"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "WesternPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SemiFittedWesternPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "UnfittedWesternPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Scoop"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "ScoopPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SemiFittedScoopPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "UnfittedScoopPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Example: Jeans with WaistFit 2 places SemiFittedJeansPocket; with WaistFit 3 it
            ' places UnfittedJeansPocket.
            Case "Jeans"
                Select Case udtStyle.WaistFit
                    Case 1
                        SymbolName = "JeansPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SemiFittedJeansPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "UnfittedJeansPocket"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select

    End Sub


    'AM26
    Friend Sub GetFrontDartsDrawing()

        'Purpose: Calls sub to get drawing symbol for front darts
        'Grid Points: DpP0 = Related to Main Points

        'Get Drawing Length
        Call GetDrawingLength(iLength, sLength, sPantLeg)

        'AM26.1
        'Select Case Front darts

        Select Case udtStyle.FDarts

            'AM26.2
            'Waist Relief darts

            Case 0
                ' FDarts 0 draws waist darts instead of a princess line. The upper torso darts are
                ' always placed, but the lower WaistDart symbols are left out for the "Peplum" and
                ' "Tail Coat" upper styles. A NumFTorsoDarts value other than 1 or 2 places
                ' nothing here.
                Select Case udtStyle.NumFTorsoDarts
                    Case 1
                        SymbolName = "UpperWaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Example: one torso dart with UStyle "Peplum" places only
                        ' UpperWaistDart1; with any other UStyle it also places WaistDart1.
                        If Not (udtStyleText.UStyle = "Peplum" Or udtStyleText.UStyle = "Tail Coat") Then
                            SymbolName = "WaistDart1"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 2
                        SymbolName = "UpperWaistDart1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' With two darts, both upper symbols are placed before either lower
                        ' symbol, so this is the order in which the symbols are added to the
                        ' drawing.
                        SymbolName = "UpperWaistDart2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If Not (udtStyleText.UStyle = "Peplum" Or udtStyleText.UStyle = "Tail Coat") Then
                            SymbolName = "WaistDart1"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart2"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select

                'AM26.3
                'Shoulder Princess seam darts

            Case 1

                ' CollarStyle is tested here against the raw numbers 14 and 15, while the neck
                ' case below tests against Garment.Bodice.Collar members. Only those two numbers
                ' switch to the sailor-front shoulder symbol.
                Select Case udtStyle.CollarStyle
                    Case 14, 15
                        SymbolName = "ShoulderPrincessSailorFront"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'AM26.4
                'Armcye Princess seam darts

            Case 2

                ' ArmholeType values 1 to 3 share one armscye princess symbol and 4 uses the
                ' sleeveless variant. Any other value places no princess symbol, although the
                ' empire and length steps below still run.
                Select Case udtStyle.ArmholeType
                    Case 1, 2, 3
                        SymbolName = "ArmscyePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SleevelessArmscyePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'AM26.5
                'Neck Princess seam darts

            Case 3

                ' Collar members are grouped so that each group shares one neck symbol. Any collar
                ' not listed falls to NecklinePrincess, so this branch always places exactly one
                ' symbol.
                Select Case udtStyle.CollarStyle
                    Case Garment.Bodice.Collar.hMandarin,
                         Garment.Bodice.Collar.sMandarin,
                         Garment.Bodice.Collar.ColoredMandarin,
                         Garment.Bodice.Collar.NehruEuro
                        SymbolName = "NeckMandarin"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Garment.Bodice.Collar.SLTC,
                         Garment.Bodice.Collar.RLTC,
                         Garment.Bodice.Collar.TRLIC
                        SymbolName = "NeckConvertible"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Garment.Bodice.Collar.TRC
                        SymbolName = "NeckBand"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Garment.Bodice.Collar.BandLgTab,
                         Garment.Bodice.Collar.BandSmTab
                        SymbolName = "NeckTab"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Garment.Bodice.Collar.BandRibbing,
                         Garment.Bodice.Collar.MockTurtleNeck
                        SymbolName = "NeckRibbing"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Garment.Bodice.Collar.BandWingTip
                        SymbolName = "NeckWingTip"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Garment.Bodice.Collar.Henley
                        SymbolName = "NeckHenley"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "NecklinePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The center princess symbol depends on no other style setting.
            Case 4
                SymbolName = "CenterPrincess"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

        End Select

        'AM26.6
        'Add empire seam if empire darts are selected.  
        'Skipt this part for trench coats with a belt and epaulets.

        Select Case udtStyle.FDarts

            Case 1, 2, 3, 4
                'Empire
                If udtStyle.BeltedFront = False Then
                    SymbolName = "EmpirePrincess"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                'AM26.7
                'If peplum and belted front is not selected (i.e., princess 
                'length dart is not added by the Sub, PrincessLong, then
                'allow the front princess lengths to be one or two 
                'if not coats, sport coats, etc.

                If giGarmentType <> GarmentWomen.Coats Then
                    ' All three conditions must hold: garment type is not Coats, BeltedFront is
                    ' False, and UStyle is neither "Peplum" nor "Tail Coat". If any one fails, no
                    ' princess length symbol is placed at all. And does not short-circuit, so
                    ' every comparison is evaluated.
                    If (udtStyle.BeltedFront = False) And
                        udtStyleText.UStyle <> "Peplum" And udtStyleText.UStyle <> "Tail Coat" Then
                        SymbolName = "PrincessShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' iLength sets how far the princess line extends. For example, 3 places
                        ' PrincessShort, PrincessKnee and PrincessLong in that order, 2 places
                        ' PrincessShort and PrincessKnee, and any other value places PrincessShort
                        ' only.
                        Select Case iLength
                            Case 2
                                SymbolName = "PrincessKnee"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PrincessKnee"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessLong"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

        End Select

    End Sub

    'AM28
    Friend Sub GetPantFrontDarts()

        'Purpose: Place front pant darts symbol drawings - Called from Sub BpPantFit
        'Grid Points: DpP0 = (P0) Opposite end point of waist dart from line P3-P4

        'Get Drawing Length
        Call GetDrawingLength(iLength, sLength, sPantLeg)

        'AM28.1
        'Select Front Pant Darts

        Select Case udtStyle.LDarts

            'AM28.2
            'Waist Relief

            Case 1

                ' For waist relief, SsDrop above zero selects the HipWaistDart series; zero or a
                ' negative value selects the plain WaistDart series. In both series the dart count
                ' picks the number in the symbol name.
                If udtSetting.SsDrop > 0 Then
                    Select Case udtStyle.NumFWaistDarts
                        Case 1
                            SymbolName = "HipWaistDart1"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "HipWaistDart2"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "HipWaistDart3"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    ' A NumFWaistDarts value outside 1 to 3 places no dart symbol in either
                    ' series.
                    Select Case udtStyle.NumFWaistDarts
                        Case 1
                            SymbolName = "WaistDart1"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            ' udtStyle.LPocket is compared as a number here, whereas the pocket
                            ' routines in this module compare udtStyleText.LPocket as text. With
                            ' two darts, codes 6, 7 and 9 suppress WaistDart2.
                            Select Case udtStyle.LPocket
                                Case 6, 7, 9
                                    'Do not place a symbol if obvious waist dart will not be created
                                Case Else
                                    SymbolName = "WaistDart2"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3
                            SymbolName = "WaistDart3"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If

                'AM28.3
                'Pleated

            Case 2
                ' The pleat count selects Pleats1 or Pleats2. A count of 3 places no pleat symbol,
                ' but the leg symbol below is still placed.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "Pleats1"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "Pleats2"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

                'AM28.4
                'If Cargo Pants are selected, do not show the pant leg symbol

                If udtStyle.CrotchCut <> CrotchCutType.Cargo Then
                    'AMg3.5
                    Select Case udtStyle.PantLenOption
                        ' For the short length options, the name is built by appending sLength to
                        ' "Trousers", so the symbol placed depends on the text left in sLength by
                        ' the GetDrawingLength call at the top.
                        Case PantLengthType.ShortLong,
                            PantLengthType.ShortShort,
                            PantLengthType.Short,
                            PantLengthType.Bermuda
                            SymbolName = "Trousers" + sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' For full-length options, tapered and double-tapered legs share
                            ' TrousersTapered. Every other leg style appends sPantLeg to
                            ' "Trousers", so the name again depends on text produced before this
                            ' point.
                            Select Case udtStyle.PantLegStyle
                                Case ParentGarment.PantLeg.TaperedLeg,
                                     ParentGarment.PantLeg.DbleTapered
                                    SymbolName = "TrousersTapered"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "Trousers" + sPantLeg
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If

        End Select

    End Sub

    'AM29
    Friend Sub GetSideShapeDrawing()

        'Purpose: Calls sub to get drawing symbol for side shape
        'Grid Points: DpP0 = Related to Main Points

        'Get Drawing Length
        Call GetDrawingLength(iLength, sLength, sPantLeg)

        ' A casing overrides every other side-shape choice: it always places ShirtCasing followed
        ' by the semi-fitted upper and lower sides. It ignores HemlineSweep, WaistFit, SleeveStyle
        ' and iLength and adds no length extension.
        If udtStyle.Casing = True Then
            SymbolName = "ShirtCasing"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "SemiFittedUpperSide"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            SymbolName = "SemiFittedLowerSide"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
        Else
            'AM29.1
            'Select Case Hemline Sweep

            Select Case udtStyle.HemlineSweep

                'AM29.2
                Case 2
                    ' HemlineSweep 2 draws a flared side seam as one symbol. Sleeve styles 13 and
                    ' 16 select the Kimono-prefixed variants, and every other sleeve style uses
                    ' the plain flared names.
                    Select Case udtStyle.SleeveStyle
                        Case 13, 16
                            ' Unlike the straight path below, the flared path places one symbol
                            ' whose name already carries the length. For example, iLength 3 places
                            ' the Long variant, 2 the Knee variant, and 1, 0 or any other value
                            ' the Short variant.
                            Select Case iLength
                                Case 3
                                    SymbolName = "KimonoFlaredSideseamLong"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "KimonoFlaredSideseamKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "KimonoFlaredSideseamShort"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case iLength
                                Case 3
                                    SymbolName = "FlaredSideseamLong"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FlaredSideseamKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "FlaredSideseamShort"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    'AM29.3
                    'Straight

                Case Else

                    'AM29.3.1
                    'Fitted Tops

                    Select Case udtStyle.WaistFit
                        ' Every HemlineSweep other than 2 takes this straight path. The upper side
                        ' symbol, with the kimono variant for sleeve styles 13 and 16, is placed
                        ' first, then the lower side, then any length extensions. A WaistFit
                        ' outside 1 to 3 places nothing.
                        Case 1

                            Select Case udtStyle.SleeveStyle
                                Case 13, 16
                                    SymbolName = "KimonoFittedUpperSide"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "FittedUpperSide"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "FittedLowerSide"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' Length extensions build on each other. For example, iLength 3 places
                            ' StraightKnee and then StraightLong, 2 places StraightKnee only, and
                            ' any other value adds nothing below the lower side.
                            Select Case iLength
                                Case 3
                                    SymbolName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ' The semi-fitted branch follows the same order as the fitted one and uses
                        ' the same StraightKnee and StraightLong extensions; only the upper and
                        ' lower side names differ.
                        Case 2
                            Select Case udtStyle.SleeveStyle
                                Case 13, 16
                                    SymbolName = "KimonoSemiFittedUpperSide"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SemiFittedUpperSide"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "SemiFittedLowerSide"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case iLength
                                Case 3
                                    SymbolName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "StraightLong"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "StraightKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 3
                            Select Case udtStyle.SleeveStyle
                                Case 13, 16
                                    SymbolName = "KimonoUnfittedUpperSide"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UnfittedUpperSide"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' For an unfitted top with a pleated hem, only the upper side is
                            ' placed. The lower side and both straight length extensions are
                            ' skipped together because they sit inside this check.
                            If udtStyle.HemShape <> Hem.Pleated Then
                                SymbolName = "UnfittedLowerSide"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Select Case iLength
                                    Case 3
                                        SymbolName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "StraightLong"
                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "StraightKnee"
                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If

                    End Select
            End Select
        End If

    End Sub


End Module
