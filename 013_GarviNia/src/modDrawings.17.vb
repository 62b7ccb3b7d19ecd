' Builds the dress skirt line drawing and its hem finish by placing named drawing symbols. Each
' symbol name is made by joining a fixed base name with text from udtStyleText and the length
' suffix sLength, and is placed at dpP0 through PlaceDrawingSymbolBP. GetDressSkirtDrawing chooses
' skirt symbols from the skirt length, skirt style, waist fit, waist style, gores, tiers and
' pleats. GetHemlineTreatment adds hem finish symbols from the hemline treatment and sweep. Both
' procedures call GetDrawingLength with the shared length variables before building any
' length-dependent name. They also share SymbolName, udtStyle and udtStyleText, so the last name
' placed stays in SymbolName after each call.
Imports System.Windows.Forms

Imports System.Math
Imports DevExpress.Utils.VisualEffects.FadeAction
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports CADEngine.CameoFunctions
Imports DevExpress.Pdf.Native.BouncyCastle.Asn1
Imports PLUSManaged
Imports System.Drawing.Drawing2D
Imports DevExpress.RichEdit.Model

Partial Module modDrawings

    ''' <summary>
    ''' Runs as a chain of independent sections: the length branch, the wrap extension, the box
    ''' pleat and the kick pleat. Each section can add symbols on top of the earlier ones, so a
    ''' single call can place many overlapping symbols. Nothing is removed here, so clearing any
    ''' earlier drawing is up to the caller.
    ''' </summary>
    Friend Sub GetDressSkirtDrawing()
        '***************
        'Main Sub.
        '***************
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' These defaults are written back into the shared style records, so later readers also see
        ' 1 and "Classic" after this call. The numeric 1 matches the hip-length "Classic" case
        ' below, and the text matches the mini-length "Classic" case.
        If udtStyle.LStyle = 0 Then udtStyle.LStyle = 1
        If udtStyleText.LStyle = String.Empty Then udtStyleText.LStyle = "Classic"

        ' ULength 3 (mini) chooses symbols by the text style name, while ULength 4 (hip) chooses
        ' by the numeric LStyle. Any other length skips both branches and draws only the wrap, box
        ' pleat and kick pleat sections at the end.
        Select Case udtStyle.ULength
            Case 3
                'mini skirt
                Select Case udtStyleText.LStyle
                    ' These three styles place no symbol of their own here; the skirt outline
                    ' comes only from the side shape routine.
                    Case "Classic", "Pleated", "Wrap"
                        'plain
                        Call GetSkirtSideShapeDrawing()
                    ' The Empire gathered name is built in layers: "Unfitted" is added when
                    ' WaistFit is 2, then "Down" when FWaistStyle is 3 or "Up" when it is 2. For
                    ' example, WaistFit 2 with FWaistStyle 3 gives "EmpireGatheredUnfittedDown" &
                    ' sLength. A WaistFit other than 1 or 2 places nothing.
                    Case "Gathered"
                        'waist fit
                        Select Case udtStyle.WaistFit
                            Case 1
                                Select Case udtStyle.FWaistStyle
                                    Case 3
                                        SymbolName = "EmpireGatheredDown" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireGatheredUp" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "EmpireGathered" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                Select Case udtStyle.FWaistStyle
                                    Case 3
                                        SymbolName = "EmpireGatheredUnfittedDown" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "EmpireGatheredUnfittedUp" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "EmpireGatheredUnfitted" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    ' Gored skirts use GetSideShapeDrawing rather than the skirt side shape
                    ' routine used by the other plain styles.
                    Case "Gored"
                        'plain
                        Call GetSideShapeDrawing()

                        ' For sweeps 1 and 3, PrincessShort is always placed, and the long
                        ' princess symbol is added on top when iLength is 2 or 3. For sweep 2,
                        ' exactly one of the two is placed: the sweep-prefixed long princess, or
                        ' PrincessShort for any other iLength. Any other sweep value adds nothing
                        ' to the side shape.
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                SymbolName = "PrincessShort"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Select Case iLength
                                    Case 2, 3
                                        SymbolName = "Princess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        'short
                                End Select
                            Case 2
                                Select Case iLength
                                    Case 2, 3
                                        SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        'short
                                        SymbolName = "PrincessShort"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select

                    ' The lower side symbol is named from the waist fit text plus "LowerSide", so
                    ' it follows whatever text the style holds.
                    Case "Circle"
                        'waist fit
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CircleSkirt" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Knife pleats place no lower side or side shape, only the pleat symbol. A
                    ' WaistFit other than 1 or 2 leaves this style with no symbol at all.
                    Case "Knife Pleats"
                        'special no shape
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = "EmpireKnifePleats" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "EmpireUnfittedKnifePleats" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Handkerchief"
                        'waist fit
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Handkerchief" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' A UClosure of 0 or 5 adds the back Empire piece and the skirt extension
                        ' on top of the handkerchief hem. Every other closure value leaves only
                        ' the lower side and the hem.
                        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                            '//one button front shape is symetrical so place
                            SymbolName = "BackEmpire"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "SkirtExt" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' Every yoke type first gets the lower side and a short straight hem. Types 2
                    ' to 7 then place the same lower side symbol a second time before adding their
                    ' own skirt symbol. A yoke type of 1 instead falls back to the plain skirt
                    ' side shape.
                    Case "Yoked"
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightHemShort"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.LYoke
                            Case 1
                                'plain
                                Call GetSkirtSideShapeDrawing()
                            Case 2
                                'gathered
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "DropGathered" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                'gored
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = udtStyleText.HemlineSweep & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Under a gored yoke, sweeps 1 and 3 add the princess seam, plus a
                                ' princess panel only when NumGores is 2. Sweep 2 adds the flared
                                ' princess instead and never adds a panel.
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        SymbolName = "Princess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                        Select Case udtStyle.NumGores
                                            Case 2
                                                SymbolName = "PrincessPanel" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                'no panel
                                        End Select
                                    Case 2
                                        SymbolName = "DropFlaredPrincess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 4
                                'pleated
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "DropPleated" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                'flounce dropped
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Handkerchief" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "SkirtExt" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 6
                                'inverted pleat
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "SideDrapeFront" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 7
                                'circle
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "CircleSkirt" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' The tier count is stored as a code: 1, 2 and 3 stand for three, four and
                    ' five tiers, as the trailing notes show. For example, NumTiers 2 builds
                    ' "FourTier" & SkirtFlounce & sLength. Any other value places only the lower
                    ' side.
                    Case "Flounced"
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.NumTiers
                            Case 1             '3
                                SymbolName = "ThreeTier" & udtStyleText.SkirtFlounce & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2             '4
                                SymbolName = "FourTier" & udtStyleText.SkirtFlounce & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 3             '5
                                SymbolName = "FiveTier" & udtStyleText.SkirtFlounce & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Unlike most mini styles, scarf hem places no lower side symbol, and it draws
                    ' nothing when WaistFit is outside 1 and 2.
                    Case "Scarf Hem"
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = "ScarfHem" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ScarfHemUnfitted" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Draped"
                        'waist fit
                        SymbolName = udtStyleText.WaistFit & "LowerSide"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "SideDrapeFront" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Both panel styles share the fixed EmpireEightPanel symbol. Only WaistFit 2
                    ' adds the lower side before the panel symbol, and both fits name the panel
                    ' from the waist fit text.
                    Case "Eight Panel", "Panel"
                        SymbolName = "EmpireEightPanel"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case udtStyle.WaistFit
                            Case 1
                                SymbolName = udtStyleText.WaistFit & "Panel" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                SymbolName = udtStyleText.WaistFit & "Panel" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' A text style not listed above places no skirt symbol at mini length.
                    Case Else

                End Select
            Case 4


                'Hip length
                If udtStyle.FDarts <> 11 Then
                    SymbolName = udtStyleText.WaistFit & "LowerSide"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

                Select Case udtStyle.LStyle
                    Case 21                             '//"Wrap Around"
                        SymbolName = "WrapAround" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Style 18 draws the plain side shape and then the wrap shape here. The
                    ' ULength <> 4 check further down keeps the wrap shape from being drawn a
                    ' second time at hip length.
                    Case 1, 18                          '//"Classic"
                        GetSkirtSideShapeDrawing()

                        If udtStyle.LStyle = 18 Then GetSkirtWrapShapeDrawing()
                    ' This follows the same Down/Up/plain choice as the mini gathered style, but
                    ' uses the "DropGathered" names and does not depend on waist fit.
                    Case 4
                        'Gathered Top
                        Select Case udtStyle.FWaistStyle
                            Case 3
                                SymbolName = "DropGatheredDown" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "DropGatheredUp" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "DropGathered" & sLength
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Long gored skirts (iLength 2 or 3) with sweep 1 or 3 get a princess seam
                    ' that depends on the waist style. FWaistStyle 3 places only the pointed-down
                    ' symbol, with no length-suffixed princess. FWaistStyle 2 places the
                    ' pointed-up symbol and then the princess. Short lengths get no princess and
                    ' no panel.
                    Case 5
                        'gored
                        GetSkirtSideShapeDrawing()

                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                Select Case iLength
                                    Case 2, 3
                                        Select Case udtStyle.FWaistStyle
                                            Case 3
                                                SymbolName = "DropPrincessPointedDown"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case 2
                                                SymbolName = "DropPrincessPointedUp"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "Princess" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "Princess" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case Else
                                        'short, no princess.
                                End Select

                                ' The princess panel needs both NumGores 2 and a long length, so a
                                ' two-gore short skirt gets none.
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2, 3
                                                SymbolName = "PrincessPanel" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                'no panel
                                        End Select
                                    Case Else
                                        'no panel
                                End Select
                            ' The pointed flared princess symbols carry no length suffix, so they
                            ' are placed at every iLength. Only the plain flared princess uses
                            ' sLength, and its panel again needs NumGores 2 with iLength 2 or 3.
                            Case 2
                                Select Case udtStyle.FWaistStyle
                                    Case 3
                                        SymbolName = "DropFlaredPrincessPointedDown"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "DropFlaredPrincessPointedUp"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "DropFlaredPrincess" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                Select Case udtStyle.NumGores
                                    Case 2
                                        Select Case iLength
                                            Case 2, 3
                                                SymbolName = "DropFlaredPrinPanel" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                'no panel
                                        End Select
                                    Case Else
                                        'no panel
                                End Select
                        End Select
                    ' Style 7 is noted as an inverted pleat but uses the same DropPleated symbol
                    ' as a pleated style.
                    Case 7
                        'inverted pleat

                        'pleated
                        SymbolName = "DropPleated" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        'circle
                        '//8/22/2023 changed to CircleSkirt All other reecords were missing.
                        SymbolName = "CircleSkirt" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Case 11
                        'handkerchief
                        SymbolName = "Handkerchief" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Unlike the mini handkerchief, the hip handkerchief adds only the skirt
                        ' extension for UClosure 0 or 5, with no BackEmpire symbol.
                        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                            '//one button front shape is symetrical so place
                            SymbolName = "SkirtExt" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 17
                        'sidedrape
                        SymbolName = "SideDrapeFront" & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' These style codes fall through with no shape, so they show only the lower
                    ' side placed above, or nothing at all when FDarts is 11.
                    Case 2, 6, 8, 9, 10, 19, 20
                        'add shapes
                End Select
        End Select

        ' This runs for every skirt length. EmpireWrapExt is added only at mini length and never
        ' for a "Petal" wrap shape, but the wrap shape itself is drawn whenever LStyle is 18
        ' (at hip length it is already drawn in the hip branch above).
        If udtStyle.LStyle = 18 Then
            If udtStyle.ULength = 3 And udtStyleText.SkirtWrapShape <> "Petal" Then
                SymbolName = "EmpireWrapExt"         '//  does not work with most wraps
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
            If udtStyle.ULength <> 4 Then GetSkirtWrapShapeDrawing()
        End If

        ' The side pleat is placed for every skirt style and length once SsBoxPleat is set. The
        ' princess and panel pleat lines are added only when the text style is exactly "Straight
        ' Gored", and the panel needs NumGores 2 as well.
        If udtStyle.SsBoxPleat = True Then
            SymbolName = "SidePleat" & sLength
            PlaceDrawingSymbolBP(SymbolName, dpP0)
            Select Case udtStyleText.LStyle
                Case "Straight Gored"
                    SymbolName = "SidePleatPrincess" & sLength
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyle.NumGores
                        Case 2
                            SymbolName = "SidePleatPanel" & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            'No panel for 3 or more gores
                    End Select
                Case Else
            End Select
        End If

        'add kick pleat
        If udtStyle.FKickPleat = True Then
            ' The kick pleat runs last and at any length, so it is drawn over whatever the earlier
            ' sections placed.
            SymbolName = "KickPleat" & sLength
            PlaceDrawingSymbolBP(SymbolName, dpP0)
        End If
    End Sub

    ''' <summary>
    ''' Crop styles get a single length-independent symbol and skip GetDrawingLength entirely. Every
    ''' other upper style builds the hem symbol from the treatment, the sweep and the length suffix.
    ''' A treatment not listed below places nothing.
    ''' </summary>
    Friend Sub GetHemlineTreatment()

        '*****************
        'Hemline Drawings
        '//length = FLAU/Gather
        '*****************

        '// CAP Flounce on sleeve and other things also  '2024.06.03
        Select Case udtStyleText.UStyle
            ' The crop symbol is named from the treatment text plus "CropTop", so it is placed
            ' even when the treatment text is empty.
            Case "Crop Top", "Cropped", "Box"
                SymbolName = udtStyleText.HemlineTreatment & "CropTop"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
            Case Else
                GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

                'get the length treatment
                Select Case udtStyleText.HemlineTreatment
                    Case "Ruffle"
                        ' The name gains "Gathered" when either the skirt style or the peplum
                        ' style is gathered. For example, a gathered skirt with a ruffle builds
                        ' HemlineSweep & "Gathered" & "Ruffle" & sLength, while any other skirt
                        ' builds HemlineSweep & "Ruffle" & sLength.
                        If udtStyleText.LStyle = "Gathered" Or udtStyleText.PeplumStyle = "Gathered" Then
                            SymbolName = udtStyleText.HemlineSweep & "Gathered" & udtStyleText.HemlineTreatment & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = udtStyleText.HemlineSweep & udtStyleText.HemlineTreatment & sLength
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    ' These treatments need no case-specific logic. The symbol name is just the
                    ' sweep, the treatment and the length, so each one needs a symbol for every
                    ' sweep and length pair.
                    Case "Flounce", "Scallops", "Points", "Ribbing", "Pleats", "Handkerchief", "Band", "Graduated"
                        SymbolName = udtStyleText.HemlineSweep & udtStyleText.HemlineTreatment & sLength
                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Each godet case places two symbols: the godet insert and a matching hem
                    ' line. A HemlineSweep other than 1, 2 or 3 places neither.
                    Case "Godets"
                        Select Case udtStyle.HemlineSweep
                            ' Long lengths (iLength 2 or 3) use "Godet" & sweep & length. Shorter
                            ' lengths also put the waist fit text into the godet name, but the hem
                            ' name keeps the same pattern.
                            Case 1, 3 '(straight Gored)
                                Select Case iLength
                                    Case 2, 3
                                        SymbolName = "Godet" & udtStyleText.HemlineSweep & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        'Short
                                        SymbolName = "Godet" & udtStyleText.HemlineSweep & udtStyleText.WaistFit & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' For a flared sweep, long lengths use the same GodetFlared and hem
                            ' symbols for both fits. Short lengths use fixed fitted or unfitted
                            ' godet names and a "HemShort" hem name, neither of which carries
                            ' sLength. A WaistFit other than 1 or 2 places nothing.
                            Case 2 '(Flared)
                                Select Case udtStyle.WaistFit
                                    Case 1
                                        Select Case iLength
                                            Case 2, 3
                                                SymbolName = "GodetFlared" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                'short
                                                SymbolName = "GodetFlaredFittedShort"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = udtStyleText.HemlineSweep & "HemShort"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                    Case 2
                                        Select Case iLength
                                            Case 2, 3
                                                SymbolName = "GodetFlared" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "GodetFlaredUnFittedShort"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = udtStyleText.HemlineSweep & "HemShort"
                                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                End Select
        End Select

    End Sub

End Module
