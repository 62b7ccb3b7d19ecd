' Draws waistband, empire-line, side-closure and placket outlines for skirt and pants pattern
' pieces into gActiveCAD. The shapes are chosen from the global udtStyle, udtStyleText and
' udtSetting values. The casing routines take waist points from the caller and build a strip
' dWaistHeight tall above the waistline, add marking lines inside it, and record the waist length
' in gdFWaistLength or gdBWaistLength. Gored variants split that strip at dart points into panels,
' switching CAD layer and color for each panel and restoring a base layer at the end. The Empire
' routines rebuild their own points through the dimension helpers, draw at the RaiseWaist height
' and hand each layer to SeparatePieces. All routines share module-level points, so a value such
' as SsTopPt, CfTopPt, FChest or dWaistHeight left by one call is what a later call reads unless
' that call assigns its own.
Option Strict Off
Option Explicit On

Imports System.Math
Module modWaistCasings
	
    ''' <summary>
    ''' Scratch points for assembling line endpoints and marking positions. The routines assign them
    ''' just before use and often overwrite them partway through, so no routine should count on what
    ''' an earlier call left in them.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
	
    ''' <summary>
    ''' FMidHip and the crotch, hem and grain fields through BGrain are only passed to
    ''' GetPantDimensions in the Empire routines; nothing in this module reads them afterwards.
    ''' </summary>
    Private FMidHip As modStructures.Point2d

    Private BMidHip As modStructures.Point2d

    Private FCrotchPt As modStructures.Point2d

    Private BCrotchPt As modStructures.Point2d

    Private FCrotchExt As Double

    Private BCrotchExt As Double

    Private FMidCrotch As modStructures.Point2d

    Private BMidCrotch As modStructures.Point2d

    Private FHem As Double

    Private BHem As Double

    Private FGrain As Double

    Private BGrain As Double
	
    ''' <summary>
    ''' Module copy of the center-front waist point. Casing routines whose parameters are also named
    ''' CfWaistPt hide this field. The Empire routines and DrawSkirtFrontCasingOLD work on the field
    ''' itself; EmpireFront, for example, resets it to X 0 at RaiseWaist before drawing.
    ''' </summary>
    Private CfWaistPt As modStructures.Point2d

    ''' <summary>
    ''' Center-back counterpart of CfWaistPt. EmpireBack and EmpirePrincessBack set it to X
    ''' -(gdBodyWidth - gdCbIndent) at RaiseWaist, shifted by CbWaistDepth when BWaistStyle is 2 or
    ''' 3.
    ''' </summary>
    Private CbWaistPt As modStructures.Point2d

    ''' <summary>
    ''' Set by GetChest in EmpireFront, EmpireBack and EmpirePrincessFront. EmpirePrincessBack and
    ''' the two EmpireTenGored routines use FChest or BChest without calling GetChest, so they see
    ''' whatever the last of those calls stored.
    ''' </summary>
    Private FChest As Double

    Private BChest As Double

    ''' <summary>
    ''' Waist widths passed to the dimension helpers and to GetWaist. EmpireFrontBothSides also uses
    ''' FWaist directly as the X distance of its two bottom side corners.
    ''' </summary>
    Private FWaist As Double

    Private BWaist As Double

    ''' <summary>
    ''' Set by GetHip in most Empire routines. EmpireTenGoredFront instead derives FHip as
    ''' Abs(FSideHip.X), and EmpireTenGoredBack derives BHip as gdBodyWidth minus Abs(BSideHip.X);
    ''' for example, 10 - 6.5 gives 3.5.
    ''' </summary>
    Private FHip As Double

    Private BHip As Double

    ''' <summary>
    ''' Side waist point handed to GetSkirtFrontSideWaist. The Empire routines use it for the lower
    ''' end of the side line, and EmpireTenGoredFront uses its X as the bottom side corner. Casing
    ''' routines hide it with a parameter of the same name, while DrawSkirtFrontCasingOLD reads this
    ''' field.
    ''' </summary>
    Private FSideWaist As modStructures.Point2d

    ''' <summary>
    ''' Back mirror of FSideWaist, used the same way by EmpireBack, EmpirePrincessBack and
    ''' EmpireTenGoredBack through GetSkirtBackSideWaist.
    ''' </summary>
    Private BSideWaist As modStructures.Point2d

    ''' <summary>
    ''' Side hip points from the dimension helpers. Only the EmpireTenGored routines read them, to
    ''' derive FHip and BHip. The closure routines take parameters of the same names, which hide
    ''' these fields.
    ''' </summary>
    Private FSideHip As modStructures.Point2d

    Private BSideHip As modStructures.Point2d
	
    ''' <summary>
    ''' Used only by BackSideButtonClosure, as the midpoints between which its marking lines run.
    ''' </summary>
    Private P0 As modStructures.Point2d

    Private P1 As modStructures.Point2d

    Private P2 As modStructures.Point2d

    ''' <summary>
    ''' Height of the band above the waistline. LWaist 1 gives twice WaistbandWidth and LWaist 3
    ''' gives WaistbandWidth + 0.5, so a width of 1.25 yields 2.5 or 1.75. The casing routines leave
    ''' it untouched for any other LWaist, so the previous call's height is reused; only the button
    ''' closures reset it to 0.
    ''' </summary>
    Private dWaistHeight As Double

    ''' <summary>
    ''' Band-top point above the center-front waist, set by the front casing routines on their band
    ''' path. FrontSideButtonClosure reads it without setting it, so on its sloped path a front
    ''' casing must have run first.
    ''' </summary>
    Private CfTopPt As modStructures.Point2d

    ''' <summary>
    ''' Band-top point above the side waist, shared by the front and back routines. The button and
    ''' placket closures overwrite it as well, so its value is whatever the last of these stored.
    ''' </summary>
    Private SsTopPt As modStructures.Point2d

    ''' <summary>
    ''' Band-top point above the center-back waist. BackSideButtonClosure reads it without assigning
    ''' it.
    ''' </summary>
    Private CbTopPt As modStructures.Point2d

    ''' <summary>
    ''' Side-seam end of an inner marking line, either halfway up the band or 0.5 from the waist,
    ''' depending on LWaist and on which branch ran. Some casings move it to the 0.5 line after
    ''' drawing, and it stays there after they return.
    ''' </summary>
    Private SsMidPt As modStructures.Point2d

    Private CfMidPt As modStructures.Point2d

    Private CbMidPt As modStructures.Point2d

    ''' <summary>
    ''' In the front gored casings this is the band-top point on the RDart1 edge, dWaistHeight up
    ''' from RDart1. It is the shared corner of the center-panel top and the side-panel top.
    ''' </summary>
    Private RDartMidPt As modStructures.Point2d

    ''' <summary>
    ''' Back counterpart on the LDart1 edge, the corner shared by the center-back and side-panel
    ''' tops.
    ''' </summary>
    Private LDartMidPt As modStructures.Point2d

    ''' <summary>
    ''' Band-top points on the second dart edge (RDart2, LDart2) in the ten-gored casings, shared by
    ''' the middle and side panels.
    ''' </summary>
    Private RDart2MidPt As modStructures.Point2d

    Private LDart2MidPt As modStructures.Point2d

    ''' <summary>
    ''' Dart-edge ends of the gored casings' inner marking lines: FMidPt lies on the RDart1 edge and
    ''' FMid2Pt on the RDart2 edge, with BMidPt and BMid2Pt as the back equivalents.
    ''' </summary>
    Private FMidPt As modStructures.Point2d

    Private BMidPt As modStructures.Point2d

    Private FMid2Pt As modStructures.Point2d

    Private BMid2Pt As modStructures.Point2d

    ''' <summary>
    ''' FExtension is passed to GetExtensions in the Empire routines and used as the width of the
    ''' extension lines when UClosure is 1, 13 or 14. Several casing routines zero it before adding
    ''' it to CfMidPt.X. DrawPocketCasing adds it without zeroing it, so it picks up the last stored
    ''' value.
    ''' </summary>
    Private FExtension As Double

    Private BExtension As Double

    ''' <summary>
    ''' Draws the front waist edge of a skirt, chosen by udtStyle.ULength. Case 1 and a "Bikini"
    ''' UStyle draw only the waistline, case 2 hands off to the Empire routines, and any other value
    ''' builds a band. The band path computes top and marking points, marks the waistline, draws the
    ''' side and top edges and inner markings, then picks the center-front edge from LClosure and
    ''' the drops. The parameters are ByVal and hide the module fields of the same name; the
    ''' computed top and mid points are left in module fields.
    ''' </summary>
    Friend Sub DrawSkirtFrontCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
        Select Case udtStyle.ULength
            Case 1
                'Front Waistline Shape
                AddLineBP(CfWaistPt, FSideWaist)
                ' "Side Panel" styles skip this assignment, so gdFWaistLength keeps the value
                ' stored for an earlier piece.
                If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Case 2
                'Empire Waistline
                If udtStyleText.LStyle = "Side Panel" Then
                    ' The waist points go in as MovePt and RDartPt. EmpireSidePanelFront uses only
                    ' MovePt.Y as the SeparatePieces offset and only RDartPt.X as the panel's
                    ' outer edge.
                    EmpireSidePanelFront(CfWaistPt, FSideWaist)
                Else
                    ' EmpireFront reads only MovePt.Y, as the vertical position handed to
                    ' SeparatePieces.
                    Call EmpireFront(CfWaistPt, iLayer, iColor)
                End If
            Case Else
                If udtStyleText.UStyle = "Bikini" Then
                    AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    ' Exit Select leaves the outer ULength Select, so a "Bikini" top gets only the
                    ' flat waistline, exactly as in case 1.
                    Exit Select
                End If

                ' Zeroing FExtension makes the CfMidPt.X offset in the level branch add nothing,
                ' so the center mark sits straight above the waist point.
                FExtension = 0
                gdFHemlineExt = 0
                'Front Waistline Shape
                Select Case udtStyle.LWaist
                    Case 1
                        dWaistHeight = udtSetting.WaistbandWidth * 2
                    Case 3
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select

                ' A center-front drop that differs from the side drop means the waistline is not
                ' level. The top points are then built relative to the waistline with Locate and
                ' LinePt; the Else branch can simply add dWaistHeight to Y.
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    ' Locate finds a point dWaistHeight along the waistline toward the side.
                    ' LinePt takes that point as its reference direction from CfWaistPt and writes
                    ' the result, turned by -gdRAngle, back into CfTopPt.
                    Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                    LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

                    ' Here the reference runs from the side toward center front, the opposite way,
                    ' so +gdRAngle is passed instead.
                    Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                    LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                    Select Case udtStyle.LWaist
                        Case 1
                            ' LWaist 1 puts the inner marking halfway along each end edge of the
                            ' band; LWaist 3 puts it a fixed 0.5 along the edge from the
                            ' waistline.
                            LocateMid(FSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        Case 3
                            Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    End Select
                Else
                    ' Level waist: each top point lies straight above its waist point. With
                    ' FSideWaist at (-8, 3) and a height of 2.5, SsTopPt is (-8, 5.5) and SsMidPt
                    ' is (-8, 4.25).
                    SsTopPt.X = FSideWaist.X
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    CfTopPt.X = CfWaistPt.X
                    CfTopPt.Y = CfWaistPt.Y + dWaistHeight

                    Select Case udtStyle.LWaist
                        ' Unlike the sloped branch, LWaist 3 also gets the half-height point here;
                        ' its 0.5 marking is added after the band is drawn.
                        Case 1, 3
                            SsMidPt.X = FSideWaist.X
                            SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                            CfMidPt.X = CfWaistPt.X + FExtension
                            CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    End Select
                End If

                ' Marks the waistline between the two waist points; the band's side and top edges
                ' start from its ends.
                Call DrawMarkings(CfWaistPt, FSideWaist)

                ' Unlike the case 1 and "Bikini" paths, this assignment also runs for "Side Panel"
                ' styles.
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                ' Side edge, then top edge. The center-front edge is left to the closure choice
                ' below.
                AddLineBP(FSideWaist, SsTopPt)
                AddLineBP(CfTopPt, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 1
                        Call DrawMarkings(CfMidPt, SsMidPt)
                    ' LWaist 3 draws two marking lines: one through the points computed above and
                    ' one 0.5 above the waist. It then adds a circle marking 0.5 left of center
                    ' front and 0.25 above the waist; for CfWaistPt at (0, 3) that is (-0.5,
                    ' 3.25).
                    Case 3

                        Call DrawMarkings(CfMidPt, SsMidPt)
                        ' After this the mid-point fields hold the 0.5 line, and they stay that
                        ' way when the routine returns.
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                        Call DrawMarkings(CfMidPt, SsMidPt)

                        dpP0.X = CfMidPt.X - 0.5
                        dpP0.Y = CfWaistPt.Y + 0.25
                        Call CircleMarking(dpP0)

                End Select

                'Front Waistline Closure
                Select Case udtStyle.LClosure
                    ' LClosure 2 or 7 gets a plain solid center-front edge whatever the drops are.
                    Case 2, 7
                        AddLineBP(CfWaistPt, CfTopPt)
                    Case Else
                        ' A sloped waist also gets a solid edge. Only a level waist in a style
                        ' other than "Eight Panel" gets the marking edge.
                        If udtSetting.CfDrop <> udtSetting.SsDrop Then
                            AddLineBP(CfWaistPt, CfTopPt)
                        Else
                            Select Case udtStyleText.LStyle
                                Case "Eight Panel"
                                    AddLineBP(CfWaistPt, CfTopPt)
                                Case Else
                                    ' The marking runs from the waist to SeamAll beyond the band
                                    ' top; with CfTopPt.Y at 5.5 and SeamAll 0.5 it ends at Y 6.
                                    dpP1.X = CfTopPt.X
                                    dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                                    Call DrawMarkings(CfWaistPt, dpP1)
                            End Select
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Back mirror of DrawSkirtFrontCasing, with the same ULength routing and band construction and
    ''' the angle signs reversed at center back and side. It differs from the front in several ways:
    ''' LClosure 3 gives the solid center-back edge, FExtension is not touched, "Side Panel" styles
    ''' keep gdBWaistLength unchanged on the band path too, and LWaist 3 adds no circle marking. A
    ''' level "Side Panel" back chooses its edge by where CbTopPt lies.
    ''' </summary>
    Friend Sub DrawSkirtBackCasing(ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
        'Back Waistline Shape
        Select Case udtStyle.ULength
            Case 1
                AddLineBP(CbWaistPt, BSideWaist)
                If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 2
                If udtStyleText.LStyle = "Side Panel" Then
                    ' EmpireSidePanelBack uses only CbWaistPt.Y as its placement offset and
                    ' BSideWaist.X as its LDartPt.
                    Call EmpireSidePanelBack(CbWaistPt, BSideWaist)
                Else
                    ' EmpireBack receives CbWaistPt only for its Y, the offset handed to
                    ' SeparatePieces.
                    Call EmpireBack(CbWaistPt, iLayer, iColor)
                End If
            Case Else
                If udtStyleText.UStyle = "Bikini" Then
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    ' Exit Select gives a "Bikini" top only the flat waistline, as in case 1.
                    Exit Select
                End If

                Select Case udtStyle.LWaist
                    Case 1
                        dWaistHeight = udtSetting.WaistbandWidth * 2
                    Case 3
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select

                ' Compares the center-back drop with the side drop; unequal drops mean a sloped
                ' waistline and the Locate/LinePt construction.
                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    ' The back runs from center back toward +X, the reverse of the front, so
                    ' center back uses +gdRAngle and the side end uses -gdRAngle.
                    Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                    LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

                    Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                    LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                    Select Case udtStyle.LWaist
                        Case 1
                            LocateMid(BSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        Case 3

                            Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    End Select
                Else
                    ' Level waist: straight up in Y. With CbWaistPt at (-10, 3) and height 1.75,
                    ' CbTopPt is (-10, 4.75) and CbMidPt is (-10, 3.875).
                    SsTopPt.X = BSideWaist.X
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    CbTopPt.X = CbWaistPt.X
                    CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                    Select Case udtStyle.LWaist
                        Case 1, 3
                            SsMidPt.X = BSideWaist.X
                            SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                            CbMidPt.X = CbWaistPt.X
                            CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    End Select
                End If

                Call DrawMarkings(CbWaistPt, BSideWaist)

                ' Only non-"Side Panel" styles record gdBWaistLength here, unlike the front
                ' casing, which always records it on this path.
                If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                AddLineBP(BSideWaist, SsTopPt)
                AddLineBP(CbTopPt, SsTopPt)
                Select Case udtStyle.LWaist
                    Case 1
                        Call DrawMarkings(CbMidPt, SsMidPt)
                    ' LWaist 3 gives two marking lines, one at the points computed above and one
                    ' 0.5 above the waist, with no circle marking on the back.
                    Case 3
                        Call DrawMarkings(CbMidPt, SsMidPt)
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                        Call DrawMarkings(CbMidPt, SsMidPt)
                End Select

                'Back Waistline Closure
                Select Case udtStyle.LClosure
                    ' LClosure 3 draws a solid center-back edge regardless of drops.
                    Case 3
                        AddLineBP(CbWaistPt, CbTopPt)
                    Case Else
                        If udtSetting.CbDrop <> udtSetting.SsDrop Then
                            AddLineBP(CbWaistPt, CbTopPt)
                        Else
                            Select Case udtStyleText.LStyle
                                Case "Side Panel"
                                    ' On a level waist CbTopPt.X equals CbWaistPt.X, so this tests
                                    ' whether center back sits exactly at -gdBodyWidth. If it
                                    ' does, it gets the marking edge reaching SeamAll past the
                                    ' band top; otherwise it gets a solid edge.
                                    If CbTopPt.X = -gdBodyWidth Then
                                        dpP1.X = CbTopPt.X
                                        dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                        Call DrawMarkings(CbWaistPt, dpP1)
                                    Else
                                        AddLineBP(CbWaistPt, CbTopPt)
                                    End If
                                Case Else
                                    ' The same marking edge as the front, ending SeamAll above
                                    ' CbTopPt.
                                    dpP1.X = CbTopPt.X
                                    dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                    Call DrawMarkings(CbWaistPt, dpP1)
                            End Select
                        End If
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Front casing for a piece split at RDart1 into a center-front panel and a side panel. ULength
    ''' 1 or 4 and a "Bikini" top draw only the two waistline segments, case 2 goes to
    ''' EmpirePrincessFront, and other values build the band across both panels. The center panel is
    ''' drawn on the current layer and the side panel on layer 109 in colLSFront. Layer 108 and
    ''' colLFront are then set, whatever layer was current before the call.
    ''' </summary>
    Friend Sub DrawSkirtGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByVal iLayer As Long, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Long, ByVal iSColor As System.Drawing.Color)
        'Front Waistline Shape
        Select Case udtStyle.ULength
            Case 1, 4
                AddLineBP(CfWaistPt, RDart1)

                ' Switching between the two segments puts the center-to-dart segment on the
                ' current layer and the dart-to-side segment on layer 109.
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)

                AddLineBP(FSideWaist, RDart1)

                ' Sets layer 108 and colLFront, not the iLayer or iColor passed in.
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)

                ' The recorded length is the straight distance from center front to side, not the
                ' sum of the two segments.
                If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Case 2
                ' CfWaistPt serves only as MovePt, whose Y EmpirePrincessFront passes to
                ' SeparatePieces; the routine rebuilds its own waist points.
                Call EmpirePrincessFront(CfWaistPt, iLayer, iColor, iSLayer, iSColor)
            Case Else
                If udtStyleText.UStyle = "Bikini" Then
                    AddLineBP(CfWaistPt, RDart1)

                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)

                    AddLineBP(FSideWaist, RDart1)

                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)

                    If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Exit Select
                End If

                Select Case udtStyle.LWaist
                    Case 1
                        dWaistHeight = udtSetting.WaistbandWidth * 2
                    Case 3
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select

                ' Unequal center-front and side drops choose the sloped construction for all three
                ' vertical edges: center front, side and dart.
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                    LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

                    Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                    LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

                    ' The dart top is found like the side top: the reference runs from the dart
                    ' toward center front, so +gdRAngle is used.
                    Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                    LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)

                    Select Case udtStyle.LWaist
                        Case 1
                            LocateMid(FSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                            ' Marking points on all three vertical edges, halfway up for LWaist 1
                            ' or 0.5 along each edge for LWaist 3.
                            LocateMid(RDart1, RDartMidPt, FMidPt)
                        Case 3
                            Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                            Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    End Select
                Else
                    SsTopPt.X = FSideWaist.X
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    CfTopPt.X = CfWaistPt.X
                    CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                    ' Level waist: the dart top lies straight above RDart1.
                    RDartMidPt.X = RDart1.X
                    RDartMidPt.Y = RDart1.Y + dWaistHeight

                    Select Case udtStyle.LWaist
                        Case 1
                            SsMidPt.X = FSideWaist.X
                            SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                            CfMidPt.X = CfWaistPt.X
                            CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                            ' FMidPt takes its Y from CfWaistPt rather than RDart1, so the
                            ' dart-edge marking point is level with the center-front one.
                            FMidPt.X = RDartMidPt.X
                            FMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                        ' On this level path LWaist 3 puts the markings 0.5 above the waist,
                        ' whereas the non-gored DrawSkirtFrontCasing uses half height in the same
                        ' branch.
                        Case 3
                            SsMidPt.X = FSideWaist.X
                            SsMidPt.Y = FSideWaist.Y + 0.5
                            CfMidPt.X = CfWaistPt.X
                            CfMidPt.Y = CfWaistPt.Y + 0.5
                            FMidPt.X = RDartMidPt.X
                            FMidPt.Y = CfWaistPt.Y + 0.5
                    End Select
                End If

                ' Waist marking for the center panel only; the side panel's part is marked after
                ' the layer switch.
                Call DrawMarkings(CfWaistPt, RDart1)

                ' Measured across both panels, from center front to side.
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                ' Center-panel outline: the dart edge, then the top edge from center front to the
                ' dart top.
                AddLineBP(RDart1, RDartMidPt)
                AddLineBP(CfTopPt, RDartMidPt)

                Select Case udtStyle.LWaist
                    Case 1, 3
                        ' Center-panel marking, from the center-front edge to the dart edge.
                        Call DrawMarkings(CfMidPt, FMidPt)
                End Select

                'Front Waistline Closure
                Select Case udtStyle.LClosure
                    ' LClosure 2 gives a solid center-front edge; the back gored casing uses 3 for
                    ' this instead.
                    Case 2
                        AddLineBP(CfWaistPt, CfTopPt)
                    Case Else
                        If udtSetting.CfDrop <> udtSetting.SsDrop Then
                            AddLineBP(CfWaistPt, CfTopPt)
                        Else
                            ' Level waist without that closure: the marking edge runs SeamAll past
                            ' the band top.
                            dpP1.X = CfTopPt.X
                            dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                            Call DrawMarkings(CfWaistPt, dpP1)
                        End If
                End Select

                ' Everything from here until the layer reset belongs to the side panel on layer
                ' 109.
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)

                Call DrawMarkings(RDart1, FSideWaist)
                AddLineBP(FSideWaist, SsTopPt)

                AddLineBP(SsTopPt, RDartMidPt)

                Select Case udtStyle.LWaist
                    Case 1, 3
                        Call DrawMarkings(SsMidPt, FMidPt)
                End Select

                ' The dart edge is drawn again so that layer 109 holds its own copy of the edge it
                ' shares with the center panel.
                AddLineBP(RDart1, RDartMidPt)

                ' Sets layer 108 and colLFront for whatever is drawn next.
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
        End Select
    End Sub

    ''' <summary>
    ''' Back mirror of DrawSkirtGoredFrontCasing, split at LDart1. The center-back panel is drawn on
    ''' the current layer and the side panel on layer 113 in colLSBack; afterwards layer 112 and
    ''' colLBack are set. ULength 1 or 4 and "Bikini" draw only the two waist segments, case 2 calls
    ''' EmpirePrincessBack, and LClosure 3 selects the solid center-back edge.
    ''' </summary>
    Friend Sub DrawSkirtGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Long, ByVal iSColor As System.Drawing.Color)
        'Back Waistline Shape
        Select Case udtStyle.ULength
            Case 1, 4
                AddLineBP(CbWaistPt, LDart1)

                ' The segment from LDart1 to the side goes on layer 113; the center-back segment
                ' stays on the current layer.
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)

                AddLineBP(LDart1, BSideWaist)

                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)

                ' "Side Panel" styles leave gdBWaistLength unchanged on this flat path.
                If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 2
                ' CbWaistPt is used only as MovePt, for its Y.
                Call EmpirePrincessBack(CbWaistPt, iLayer, iColor, iSLayer, iSColor)
            Case Else
                If udtStyleText.UStyle = "Bikini" Then
                    AddLineBP(CbWaistPt, LDart1)

                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)

                    AddLineBP(LDart1, BSideWaist)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)

                    If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    Exit Select
                End If

                Select Case udtStyle.LWaist
                    Case 1
                        dWaistHeight = udtSetting.WaistbandWidth * 2
                    Case 3
                        dWaistHeight = udtSetting.WaistbandWidth + 0.5
                End Select

                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                    LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

                    Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                    LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

                    ' The dart top is built from the dart toward center back with -gdRAngle,
                    ' matching the back side end.
                    Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                    LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)

                    Select Case udtStyle.LWaist
                        Case 1
                            LocateMid(BSideWaist, SsTopPt, SsMidPt)
                            LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                            LocateMid(LDart1, LDartMidPt, BMidPt)
                        Case 3
                            Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                            Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                            Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    End Select
                Else
                    SsTopPt.X = BSideWaist.X
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    CbTopPt.X = CbWaistPt.X
                    CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                    ' Level waist: the dart top lies straight above LDart1.
                    LDartMidPt.X = LDart1.X
                    LDartMidPt.Y = LDart1.Y + dWaistHeight
                    Select Case udtStyle.LWaist
                        Case 1
                            SsMidPt.X = BSideWaist.X
                            SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                            CbMidPt.X = CbWaistPt.X
                            CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                            ' BMidPt takes its Y from CbWaistPt, keeping the dart-edge marking
                            ' level with the center-back one.
                            BMidPt.X = LDartMidPt.X
                            BMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                        Case 3
                            SsMidPt.X = BSideWaist.X
                            SsMidPt.Y = BSideWaist.Y + 0.5
                            CbMidPt.X = CbWaistPt.X
                            CbMidPt.Y = CbWaistPt.Y + 0.5
                            BMidPt.X = LDartMidPt.X
                            BMidPt.Y = CbWaistPt.Y + 0.5
                    End Select
                End If

                Call DrawMarkings(CbWaistPt, LDart1)

                ' Recorded on this band path for every LStyle, "Side Panel" included.
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                AddLineBP(LDart1, LDartMidPt)
                AddLineBP(CbTopPt, LDartMidPt)

                Select Case udtStyle.LWaist
                    Case 1, 3
                        Call DrawMarkings(CbMidPt, BMidPt)
                End Select
                'Back Waistline Closure
                Select Case udtStyle.LClosure
                    ' Only LClosure 3 forces the solid center-back edge; otherwise the drops
                    ' decide.
                    Case 3
                        AddLineBP(CbWaistPt, CbTopPt)
                    Case Else
                        If udtSetting.CbDrop <> udtSetting.SsDrop Then
                            AddLineBP(CbWaistPt, CbTopPt)
                        Else
                            dpP1.X = CbTopPt.X
                            dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                            Call DrawMarkings(CbWaistPt, dpP1)
                        End If
                End Select

                ' Side-panel lines from here on go to layer 113.
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)

                Call DrawMarkings(LDart1, BSideWaist)
                AddLineBP(BSideWaist, SsTopPt)
                AddLineBP(SsTopPt, LDartMidPt)

                Select Case udtStyle.LWaist
                    Case 1, 3
                        Call DrawMarkings(SsMidPt, BMidPt)
                End Select

                ' Repeats the LDart1 edge so layer 113 carries the edge it shares with the
                ' center-back panel.
                AddLineBP(LDart1, LDartMidPt)

                ' Sets layer 112 and colLBack.
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
        End Select
    End Sub

    ''' <summary>
    ''' Front band for a piece split at RDart1 and RDart2 into three panels. There is no ULength
    ''' routing or "Bikini" shortcut, so the band is always built. The center panel is drawn on the
    ''' current layer, the middle panel between the darts on layer 109, and the side panel on layer
    ''' 110 in colLSSFront; layer 108 is set at the end. Each dart edge is drawn on both adjoining
    ''' layers.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d)
        'Front Waistline Shape
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' Unequal drops use the sloped construction for all four vertical edges: center front,
        ' both darts and side.
        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)

            ' The second dart top is built the same way as the first, measured toward center front
            ' with +gdRAngle.
            Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)

            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                    LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case 3
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)

            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            ' Level waist: both dart tops lie straight above their dart points.
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X
            RDart2MidPt.Y = RDart2.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        ' Waistline marking for the center panel, from center front to RDart1.
        Call DrawMarkings(CfWaistPt, RDart1)

        ' Full front width from center front to side, regardless of the panel split.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CfMidPt, FMidPt)
        End Select

        'Front Waistline Closure
        Select Case udtStyle.LClosure
            Case 2
                AddLineBP(CfWaistPt, CfTopPt)
            Case Else
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    AddLineBP(CfWaistPt, CfTopPt)
                Else
                    dpP1.X = CfTopPt.X
                    dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                    Call DrawMarkings(CfWaistPt, dpP1)
                End If
        End Select

        ' Middle panel, between RDart1 and RDart2, on layer 109.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        ' The middle panel's waist marking and top edge run from dart to dart.
        Call DrawMarkings(RDart1, RDart2)
        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(RDartMidPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                ' The middle panel's marking joins the marking points on its two dart edges.
                Call DrawMarkings(FMidPt, FMid2Pt)
        End Select

        ' Closes the middle panel with the RDart2 edge.
        AddLineBP(RDart2, RDart2MidPt)

        ' Side panel, from RDart2 out to the side seam, on layer 110.
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)

        Call DrawMarkings(RDart2, FSideWaist)
        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(SsTopPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                ' Side-panel marking, from the side seam to the RDart2 edge.
                Call DrawMarkings(SsMidPt, FMid2Pt)
        End Select

        ' The RDart2 edge is drawn again so layer 110 also carries it.
        AddLineBP(RDart2, RDart2MidPt)

        ' Sets layer 108 and colLFront.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' Back mirror of DrawSkirtTenGoredFrontCasing, split at LDart1 and LDart2. The center-back
    ''' panel is drawn on the current layer, the middle panel on layer 113 (colLSBack) and the side
    ''' panel on layer 114 (colLSSBack); layer 112 is set afterwards. LClosure 3 selects the solid
    ''' center-back edge, and the band is always built.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d)
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' Unequal center-back and side drops use the sloped construction for center back, both
        ' darts and side.
        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

            ' Both dart tops use -gdRAngle, like the back side end, because they are measured
            ' toward center back.
            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)

            Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)

            ' LWaist 1 puts the marking points at mid-edge and LWaist 3 puts them 0.5 along each
            ' edge.
            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                    LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case 3
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X
            LDart2MidPt.Y = LDart2.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + 0.5

            End Select
        End If
        ' Waist marking for the center-back panel only.
        Call DrawMarkings(CbWaistPt, LDart1)

        ' Recorded for every LStyle, across the whole back width.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        AddLineBP(LDart1, LDartMidPt)
        AddLineBP(CbTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CbMidPt, BMidPt)
        End Select
        'Back Waistline Closure
        Select Case udtStyle.LClosure
            ' LClosure 3 gives a solid center-back edge; other closures depend on the drops.
            Case 3
                AddLineBP(CbWaistPt, CbTopPt)
            Case Else
                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    AddLineBP(CbWaistPt, CbTopPt)
                Else
                    dpP1.X = CbTopPt.X
                    dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                    Call DrawMarkings(CbWaistPt, dpP1)
                End If
        End Select

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Middle panel on layer 113: waist marking from dart to dart, then the LDart2 edge and the
        ' top edge.
        Call DrawMarkings(LDart1, LDart2)
        AddLineBP(LDart2, LDart2MidPt)
        AddLineBP(LDart2MidPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(BMidPt, BMid2Pt)
        End Select

        ' The LDart1 edge is repeated so layer 113 owns it too.
        AddLineBP(LDart1, LDartMidPt)

        ' Side panel on layer 114, from LDart2 to the side seam.
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        ' Waist marking for the side panel only.
        Call DrawMarkings(LDart2, BSideWaist)
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(SsTopPt, LDart2MidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(SsMidPt, BMid2Pt)
        End Select

        AddLineBP(LDart2, LDart2MidPt)

        ' Sets layer 112 and colLBack.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

    ''' <summary>
    ''' Front waistband for pants. When giGarmentType is 11, it only draws the waistline (ULength 1
    ''' or 4) or routes case 2 to the Empire routines, then exits; other ULength values draw nothing
    ''' for that type. Otherwise it always builds the band. "Palazzo" forces the sloped
    ''' construction, "No Ss Boyfriend" drops the side edge, and the center-front edge is always
    ''' solid.
    ''' </summary>
    Friend Sub DrawPantsFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d)
        ' This check comes before any band work, so type 11 never touches FExtension or
        ' dWaistHeight.
        If giGarmentType = 11 Then
            Select Case udtStyle.ULength
                Case 1, 4
                    AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 2
                    If udtStyleText.LStyle = "Side Panel" Then
                        Call EmpireSidePanelFront(CfWaistPt, FSideWaist)
                    Else
                        Call EmpireFront(CfWaistPt, 108, colLFront)
                    End If
            End Select
            Exit Sub
        End If

        FExtension = 0
        gdFHemlineExt = 0

        'Front Waistline Shape
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' The "Palazzo" style takes the sloped construction even when the drops match.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyleText.LStyle = "Palazzo" Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 3

                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    ' FExtension was zeroed above, so CfMidPt sits straight above the waist point.
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                ' LWaist 3 uses 0.5 above the waist on this level path, not half height as in
                ' DrawSkirtFrontCasing.
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        Call DrawMarkings(CfWaistPt, FSideWaist)

        ' Recorded here for every LStyle.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        ' "No Ss Boyfriend" leaves out the side band edge; the top edge still ends at SsTopPt.
        If udtStyleText.LStyle <> "No Ss Boyfriend" Then AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(CfTopPt, SsTopPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CfMidPt, SsMidPt)
        End Select

        'Front Waistline Closure

        AddLineBP(CfWaistPt, CfTopPt)

    End Sub

    ''' <summary>
    ''' Back waistband for pants, mirroring DrawPantsFrontCasing with reversed angle signs. For
    ''' other garment types the sloped construction is taken when the drops differ, when WildCut is
    ''' set or for "Palazzo". "Side Panel" styles keep gdBWaistLength unchanged, and the center-back
    ''' edge is always solid.
    ''' </summary>
    Friend Sub DrawPantsBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d)
        ' Type 11 draws only the waistline or an empire back and returns before any band geometry.
        If giGarmentType = 11 Then
            Select Case udtStyle.ULength
                Case 1, 4
                    'Back Waistline Shape
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Case 2
                    If udtStyleText.LStyle = "Side Panel" Then
                        Call EmpireSidePanelBack(CbWaistPt, BSideWaist)
                    Else
                        Call EmpireBack(CbWaistPt, 112, colLBack)
                    End If
            End Select
            Exit Sub
        End If

        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' WildCut or "Palazzo" force the sloped construction even when the center-back and side
        ' drops match.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Or udtStyleText.LStyle = "Palazzo" Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                Case 3

                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
            End Select
        End If

        Call DrawMarkings(CbWaistPt, BSideWaist)

        ' "Side Panel" styles keep the back waist length from an earlier piece.
        If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        ' "No Ss Boyfriend" omits the side band edge, as on the front.
        If udtStyleText.LStyle <> "No Ss Boyfriend" Then AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(CbTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CbMidPt, SsMidPt)
        End Select
        ' Pants always close the center back with a solid edge; no LClosure choice is made.
        AddLineBP(CbWaistPt, CbTopPt)

    End Sub

    ''' <summary>
    ''' Front pants casing split at RDart1 into center and side panels. For giGarmentType 11 it
    ''' draws the two waist segments (ULength 1 or 4) or calls EmpirePrincessFront, then exits.
    ''' Otherwise it builds the band as DrawSkirtGoredFrontCasing does, except that the center-front
    ''' edge is always solid. Side-panel lines go to layer 109, and layer 108 is set at the end.
    ''' </summary>
    Friend Sub DrawPantsGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d)
        ' Type 11 ends here without a band; ULength values other than 1, 2 or 4 draw nothing.
        If giGarmentType = 11 Then
            Select Case udtStyle.ULength
                Case 1, 4
                    'Front Waistline Shape
                    AddLineBP(CfWaistPt, RDart1)

                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)

                    AddLineBP(FSideWaist, RDart1)

                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 2
                    ' A fixed layer pair is passed: 108 with colLFront for the center panel and
                    ' 109 with colLSFront for the side panel.
                    Call EmpirePrincessFront(CfWaistPt, 108, colLFront, 109, colLSFront)
            End Select
            Exit Sub
        End If

        'Front Waistline Shape
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' Only unequal drops choose the sloped construction here; WildCut is not consulted on the
        ' front.
        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)

            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                Case 3
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        Call DrawMarkings(CfWaistPt, RDart1)

        ' Full front width, recorded for every LStyle.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CfMidPt, FMidPt)
        End Select

        'Front Waistline Closure
        AddLineBP(CfWaistPt, CfTopPt)

        ' Side panel on layer 109, from RDart1 to the side seam.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        Call DrawMarkings(RDart1, FSideWaist)
        AddLineBP(FSideWaist, SsTopPt)

        AddLineBP(SsTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(SsMidPt, FMidPt)
        End Select

        ' Repeats the RDart1 edge on layer 109.
        AddLineBP(RDart1, RDartMidPt)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub

    ''' <summary>
    ''' Back pants casing split at LDart1, mirroring DrawPantsGoredFrontCasing. For type 11 it draws
    ''' flat waist segments or calls EmpirePrincessBack with layers 112 and 113. Otherwise the side
    ''' panel goes to layer 113, layer 112 is set at the end, and the center-back edge is always
    ''' solid.
    ''' </summary>
    Friend Sub DrawPantsGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d)
        If giGarmentType = 11 Then
            Select Case udtStyle.ULength
                Case 1, 4
                    'Back Waistline Shape
                    AddLineBP(CbWaistPt, LDart1)

                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)

                    AddLineBP(LDart1, BSideWaist)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Case 2
                    ' The fixed back pair: 112 with colLBack for the center panel and 113 with
                    ' colLSBack for the side panel.
                    Call EmpirePrincessBack(CbWaistPt, 112, colLBack, 113, colLSBack)
            End Select
            Exit Sub
        End If

        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' WildCut forces the sloped construction even when the drops are equal.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)

            Select Case udtStyle.LWaist
                Case 1

                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                Case 3
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight

            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
            End Select
        End If

        Call DrawMarkings(CbWaistPt, LDart1)

        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        AddLineBP(LDart1, LDartMidPt)
        AddLineBP(CbTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CbMidPt, BMidPt)
        End Select

        ' Solid center-back edge in every case.
        AddLineBP(CbWaistPt, CbTopPt)

        ' Side-panel lines from here go on layer 113 until the final reset to 112.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        Call DrawMarkings(LDart1, BSideWaist)
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(SsTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(SsMidPt, BMidPt)
        End Select

        AddLineBP(LDart1, LDartMidPt)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

    ''' <summary>
    ''' Front pants band split at RDart1 and RDart2 into three panels, as in
    ''' DrawSkirtTenGoredFrontCasing. The center-front edge is always solid, and the layers of the
    ''' two outer panels are the other way round. The middle panel between the darts goes to layer
    ''' 110 (colLSSFront), the side panel to layer 109 (colLSFront), and layer 108 is set at the
    ''' end.
    ''' </summary>
    Friend Sub DrawPantsTenGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d)
        'Front Waistline Shape
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)

            Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)

            Select Case udtStyle.LWaist
                Case 1

                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                    LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case 3
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X
            RDart2MidPt.Y = RDart2.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + 0.5
            End Select
        End If

        Call DrawMarkings(CfWaistPt, RDart1)

        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CfMidPt, FMidPt)
        End Select

        'Front Waistline Closure
        AddLineBP(CfWaistPt, CfTopPt)

        ' Middle panel, between RDart1 and RDart2, on layer 110.
        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)

        ' The middle panel's waistline, from RDart1 to RDart2, is marked rather than drawn solid.
        Call DrawMarkings(RDart1, RDart2)

        AddLineBP(RDart1, RDartMidPt)
        AddLineBP(RDartMidPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(FMidPt, FMid2Pt)
        End Select

        AddLineBP(RDart2, RDart2MidPt)

        ' Side panel, from RDart2 to the side seam, on layer 109.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        Call DrawMarkings(RDart2, FSideWaist)
        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(SsTopPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(SsMidPt, FMid2Pt)
        End Select

        AddLineBP(RDart2, RDart2MidPt)

        ' Sets layer 108 and colLFront.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub

    ''' <summary>
    ''' Back pants band split at LDart1 and LDart2, mirroring DrawPantsTenGoredFrontCasing. WildCut
    ''' forces the sloped construction, and the center-back edge is always solid. The middle panel
    ''' goes to layer 114 and the side panel to 113, the reverse of DrawSkirtTenGoredBackCasing;
    ''' layer 112 is set afterwards.
    ''' </summary>
    Friend Sub DrawPantsTenGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d)
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        ' WildCut or unequal drops choose the sloped construction for center back, both darts and
        ' side.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)

            Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)

            Select Case udtStyle.LWaist
                Case 1

                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                    LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case 3
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight

            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X
            LDart2MidPt.Y = LDart2.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + 0.5
            End Select
        End If

        Call DrawMarkings(CbWaistPt, LDart1)

        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        AddLineBP(LDart1, LDartMidPt)
        AddLineBP(CbTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CbMidPt, BMidPt)
        End Select

        AddLineBP(CbWaistPt, CbTopPt)

        ' Middle panel, between the two back darts, on layer 114.
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        Call DrawMarkings(LDart1, LDart2)
        AddLineBP(LDart2, LDart2MidPt)
        AddLineBP(LDart2MidPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(BMidPt, BMid2Pt)
        End Select

        AddLineBP(LDart1, LDartMidPt)

        ' Side panel, from LDart2 to the side seam, on layer 113.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        Call DrawMarkings(LDart2, BSideWaist)
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(SsTopPt, LDart2MidPt)

        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(SsMidPt, BMid2Pt)
        End Select

        AddLineBP(LDart2, LDart2MidPt)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
    End Sub

    ''' <summary>
    ''' Draws a separate front waistband piece. The whole band, waistline included, goes on layer
    ''' 109 in colLSFront as solid lines, with inner markings, a solid center-front edge and a
    ''' "Front Waistband" label. It does not record gdFWaistLength and leaves layer 109 current.
    ''' </summary>
    Friend Sub DrawDetachedFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d)
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        ' FExtension is zeroed so the LWaist 1 CfMidPt offset adds nothing.
        FExtension = 0


        'Front Waist Shape
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 3
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                Case 3

                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
            End Select
        End If


        ' The waistline is a solid line here, where the attached casings mark it with DrawMarkings
        ' instead.
        AddLineBP(CfWaistPt, FSideWaist)
        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(CfTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CfMidPt, SsMidPt)
        End Select

        AddLineBP(CfWaistPt, CfTopPt)

        ' The label goes 1 right of the side waist X and 1 below the band top; for a side at (-8,
        ' 3) with the top at Y 5 that is (-7, 4).
        dpP0.X = FSideWaist.X + 1
        dpP0.Y = CfTopPt.Y - 1
        ' gsPieceName is assigned just before DrawText, which is passed only a position and a
        ' layer.
        gsPieceName = "Front Waistband"
        Call DrawText(dpP0, 109)

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawDetachedFrontCasing: a solid band on layer 113 in colLSBack with
    ''' markings, a solid center-back edge and a "Back Waistband" label. It does not record
    ''' gdBWaistLength.
    ''' </summary>
    Friend Sub DrawDetachedBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d)
        ' The layer is set first, so every line of this piece, waistline included, goes to 113.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        'Back Waist Shape
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)

            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                Case 3
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight

            Select Case udtStyle.LWaist
                Case 1
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5

            End Select
        End If

        AddLineBP(CbWaistPt, BSideWaist)
        AddLineBP(BSideWaist, SsTopPt)
        AddLineBP(CbTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case 1, 3
                Call DrawMarkings(CbMidPt, SsMidPt)
        End Select

        AddLineBP(CbWaistPt, CbTopPt)

        ' The label is placed 1 right of center back and 1 below the band top.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbTopPt.Y - 1
        gsPieceName = "Back Waistband"
        Call DrawText(dpP0, 113)

    End Sub

    ''' <summary>
    ''' Builds a band above the given front waist points, following the DrawSkirtFrontCasing band
    ''' path without its ULength or "Bikini" routing, without its closure choice and without zeroing
    ''' FExtension. It ends with a solid center-front edge. The points are ByVal and only the module
    ''' top and mid fields are changed.
    ''' </summary>
    Friend Sub DrawPocketCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d)
        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)

            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 1
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 3
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 1, 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    ' FExtension is not zeroed here, so CfMidPt.X carries whatever value was last
                    ' stored, for example by GetExtensions in an Empire routine.
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
            End Select
        End If

        Call DrawMarkings(CfWaistPt, FSideWaist)
        ' Front waist length, recorded for every LStyle.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        AddLineBP(FSideWaist, SsTopPt)

        AddLineBP(CfTopPt, SsTopPt)

        Select Case udtStyle.LWaist
            Case 1
                Call DrawMarkings(CfMidPt, SsMidPt)
            ' LWaist 3 adds a second marking 0.5 above the waist and leaves the mid fields on that
            ' line.
            Case 3
                Call DrawMarkings(CfMidPt, SsMidPt)
                SsMidPt.X = FSideWaist.X
                SsMidPt.Y = FSideWaist.Y + 0.5
                CfMidPt.X = CfWaistPt.X
                CfMidPt.Y = CfWaistPt.Y + 0.5
                Call DrawMarkings(CfMidPt, SsMidPt)

        End Select

        ' Solid center-front edge in every case.
        AddLineBP(CfWaistPt, CfTopPt)

    End Sub

    ''' <summary>
    ''' Draws the front piece of an empire-line garment on iLayer. It reloads the measurements,
    ''' using pant dimensions for a type-11 "Bodysuit" and knit-skirt dimensions otherwise, along
    ''' with chest, hip and the side waist. It places center front at X 0 and Y RaiseWaist, shifted
    ''' by FWaistStyle, and draws the center-front edge chosen by UClosure. It then draws the empire
    ''' waistline and side line and separates the layer at MovePt.Y. Only the Y of MovePt is used.
    ''' </summary>
    Friend Sub EmpireFront(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
        ' FExtension is needed later as the extension width when UClosure is 1, 13 or 14.
        GetExtensions(FExtension, BExtension)
        Select Case giGarmentType
            Case 11
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
                    Case Else
                        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
                End Select
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        ' GetSkirtFrontSideWaist receives the chest, waist and hip values loaded just above, so it
        ' must follow those calls.
        Call GetSkirtFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        'Front Waistline Shape

        gActiveCAD.SetLayer(-1, iLayer)
        ' The layer and color are set only after the dimension calls, right before the first line
        ' is drawn.
        gActiveCAD.SetColor(-1, iColor)

        CfWaistPt.X = 0
        ' With RaiseWaist 2 and CfWaistDepth 0.5, center front ends up at Y 2.5 for FWaistStyle 2,
        ' 1.5 for style 3 and 2 otherwise.
        CfWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.FWaistStyle
            Case 2
                CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
            Case 3
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
        End Select

        Select Case udtStyle.UClosure
            ' UClosure 1, 13 or 14 draws center front with DrawCF plus an extension FExtension
            ' wide, as its outer vertical and top line. With FExtension 1 and Y 2.5 these are (1,
            ' 2.5)-(1, 0) and (0, 2.5)-(1, 2.5).
            Case 1, 13, 14
                dpP0.X = 0
                dpP0.Y = 0
                Call DrawCF(dpP0, CfWaistPt)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

            ' UClosure 2 or 7 draws a plain line from the origin up to the waist.
            Case 2, 7
                dpP0.X = 0
                dpP0.Y = 0
                AddLineBP(dpP0, CfWaistPt)

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        dpP0.X = 0
                        dpP0.Y = 0
                        AddLineBP(dpP0, CfWaistPt)
                    Case Else
                        ' LeotardLegStyle 5 also draws a plain line; otherwise DrawCF runs from
                        ' the origin to SeamAll above the waist.
                        If udtStyle.LeotardLegStyle = 5 Then
                            dpP0.X = 0
                            dpP0.Y = 0
                            AddLineBP(dpP0, CfWaistPt)
                        Else
                            dpP0.X = 0
                            dpP0.Y = 0
                            dpP1.X = CfWaistPt.X
                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            Call DrawCF(dpP0, dpP1)

                        End If

                End Select

        End Select

        ' dpP1 is the point gdEmpireFWaistLength along the line from center front toward
        ' gdpEmpireFSideWaist. The empire waistline stops there, and a straight line runs from it
        ' to FSideWaist.
        Locate(CfWaistPt, gdpEmpireFSideWaist, gdEmpireFWaistLength, dpP1)

        AddLineBP(CfWaistPt, dpP1)
        AddLineBP(dpP1, FSideWaist)

        ' SeparatePieces is given X 0 and the caller's Y.
        dpP0.X = 0
        dpP0.Y = MovePt.Y
        Call SeparatePieces(iLayer, dpP0)


    End Sub

    ''' <summary>
    ''' Draws the back piece of an empire-line garment on iLayer, mirroring EmpireFront. It places
    ''' center back at X -(gdBodyWidth - gdCbIndent), shifted by BWaistStyle, and chooses the
    ''' center-back edge from BClosure, gdCbIndent, LeotardLegStyle and UStyle. It then draws the
    ''' empire line toward gdpEmpireBSideWaist and the side line, and separates at MovePt.Y. It
    ''' makes no GetExtensions call.
    ''' </summary>
    Friend Sub EmpireBack(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color)
        ' Unlike EmpireFront, this routine sets the layer before loading dimensions.
        gActiveCAD.SetLayer(-1, iLayer)
        gActiveCAD.SetColor(-1, iColor)
        Select Case giGarmentType
            Case 11
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
                    Case Else
                        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
                End Select
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        ' Uses BChest and BHip just loaded by GetChest and GetHip above.
        Call GetSkirtBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        'Back waistline shape
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        ' Center back sits at X -(gdBodyWidth - gdCbIndent), for example -(10 - 0.5) = -9.5, at
        ' RaiseWaist height before the BWaistStyle shift.
        CbWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.BWaistStyle
            Case 2
                CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth
            Case 3
                CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
        End Select

        Select Case udtStyle.BClosure
            ' BClosure 1, 2 or 5, a positive gdCbIndent, LeotardLegStyle 5 or a "Bodysuit" top
            ' each give a plain center-back line from Y 0. Only the remaining case uses DrawCB,
            ' running from SeamAll below 0 to SeamAll above the waist.
            Case 1, 2, 5
                dpP0.X = CbWaistPt.X
                dpP0.Y = 0
                AddLineBP(dpP0, CbWaistPt)
            Case Else
                If gdCbIndent > 0 Then
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = 0
                    AddLineBP(dpP0, CbWaistPt)
                Else
                    ' Reached only when gdCbIndent is 0 or less.
                    If udtStyle.LeotardLegStyle = 5 Then
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = 0
                        AddLineBP(dpP0, CbWaistPt)
                    Else
                        Select Case udtStyleText.UStyle
                            Case "Bodysuit"
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = 0
                                AddLineBP(dpP0, CbWaistPt)
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = -udtSetting.SeamAll
                                dpP1.X = CbWaistPt.X
                                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                Call DrawCB(dpP0, dpP1)

                        End Select
                    End If
                End If
        End Select

        ' The empire waistline runs gdEmpireBWaistLength from center back toward
        ' gdpEmpireBSideWaist; the side line then drops to BSideWaist.
        Locate(CbWaistPt, gdpEmpireBSideWaist, gdEmpireBWaistLength, dpP1)

        AddLineBP(CbWaistPt, dpP1)
        AddLineBP(dpP1, BSideWaist)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        Call SeparatePieces(iLayer, dpP0)

    End Sub

    ''' <summary>
    ''' Draws an empire front split at two dart X positions into a center panel (iLayer, iColor) and
    ''' a side panel (iSLayer, iSColor). The dart tops start at RaiseWaist under gdpEmpireFRDart.X
    ''' and gdpEmpireFLDart.X; for a shaped waist they are moved onto the empire line with FindInt.
    ''' The center panel gets the center-front edge, the waistline to the right dart and that dart's
    ''' vertical. The side panel gets the line from the left dart to gdpEmpireFSideWaist, the left
    ''' dart's vertical and the side. Both layers are separated, the side layer unless LDarts is 2.
    ''' </summary>
    Friend Sub EmpirePrincessFront(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Long, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Long, ByVal iSColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayer)
        gActiveCAD.SetColor(-1, iColor)

        GetExtensions(FExtension, BExtension)

        ' The two dart-top points are local to this call; only their X comes from the global
        ' empire dart points.
        Dim dptSSRDart, dptSSLDart As modStructures.Point2d

        Select Case giGarmentType
            Case 11
                Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select

        Call GetChest(FChest, BChest)
        ' This is the only Empire routine that also calls GetWaist before computing the side
        ' waist.
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetSkirtFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        dptSSRDart.X = gdpEmpireFRDart.X
        dptSSRDart.Y = udtSetting.RaiseWaist
        dptSSLDart.X = gdpEmpireFLDart.X
        dptSSLDart.Y = udtSetting.RaiseWaist

        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.FWaistStyle
            Case 2
                CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
                ' The darts move by half the center depth; with RaiseWaist 2 and depth 1, center
                ' front goes to Y 3 and the darts to Y 2.5. FindInt is then given the dart's
                ' vertical, from Y 0 through that point, and the line from gdpEmpireFSideWaist to
                ' CfWaistPt, and it writes its result into the dart point.
                dptSSRDart.Y = dptSSRDart.Y + (udtSetting.CfWaistDepth / 2)
                dptSSLDart.Y = dptSSLDart.Y + (udtSetting.CfWaistDepth / 2)
                dpP0.X = dptSSRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dptSSRDart, gdpEmpireFSideWaist, CfWaistPt, dptSSRDart)
                dpP0.X = dptSSLDart.X
                FindInt(dpP0, dptSSLDart, gdpEmpireFSideWaist, CfWaistPt, dptSSLDart)
            Case 3
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
                dptSSRDart.Y = dptSSRDart.Y - (udtSetting.CfWaistDepth / 2)
                dptSSLDart.Y = dptSSLDart.Y - (udtSetting.CfWaistDepth / 2)
                dpP0.X = dptSSRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dptSSRDart, gdpEmpireFSideWaist, CfWaistPt, dptSSRDart)
                dpP0.X = dptSSLDart.X
                FindInt(dpP0, dptSSLDart, gdpEmpireFSideWaist, CfWaistPt, dptSSLDart)
        End Select

        ' The FindInt branches moved dpP0 to a dart X, so it is reset to the origin for the
        ' center-front edge.
        dpP0.X = 0
        dpP0.Y = 0

        Select Case udtStyle.UClosure
            ' The same extension lines as EmpireFront, plus a bottom line along Y 0 that closes
            ' the extension.
            Case 1, 13, 14

                Call DrawCF(dpP0, CfWaistPt)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            ' UClosure 2 draws a plain center-front line; unlike EmpireFront, 7 falls to the Else
            ' branch here.
            Case 2
                AddLineBP(dpP0, CfWaistPt)
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        AddLineBP(dpP0, CfWaistPt)
                    Case Else
                        dpP1.X = CfWaistPt.X
                        dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                        Call DrawCF(dpP0, dpP1)
                End Select
        End Select

        ' Center-panel outline: the empire waistline to the right dart, then that dart's vertical
        ' up from Y 0.
        AddLineBP(CfWaistPt, dptSSRDart)

        dpP0.X = dptSSRDart.X
        dpP0.Y = 0

        AddLineBP(dpP0, dptSSRDart)

        ' The remaining lines go to the side-panel layer and color.
        gActiveCAD.SetLayer(-1, iSLayer)
        gActiveCAD.SetColor(-1, iSColor)

        AddLineBP(dptSSLDart, gdpEmpireFSideWaist)

        dpP0.X = dptSSLDart.X
        dpP0.Y = 0

        AddLineBP(dpP0, dptSSLDart)

        ' Side seam, from the skirt side waist to gdpEmpireFSideWaist.
        AddLineBP(FSideWaist, gdpEmpireFSideWaist)
        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' CInt narrows the Long layer numbers for SeparatePieces.
        Call SeparatePieces(CInt(iLayer), dpP0)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' LDarts 2 skips separating the side-panel layer; the center layer is always separated.
        If Not udtStyle.LDarts = 2 Then Call SeparatePieces(CInt(iSLayer), dpP0)

    End Sub

    ''' <summary>
    ''' Back mirror of EmpirePrincessFront. The center-back panel runs from center back to the left
    ''' dart on iLayer, and the side panel from the right dart to gdpEmpireBSideWaist on iSLayer.
    ''' Center back is shifted by BWaistStyle, and the dart tops are moved with FindInt the same
    ''' way. BClosure 1 gives a plain edge starting SeamAll below 0. Both layers are always
    ''' separated, and no GetChest or GetExtensions call is made.
    ''' </summary>
    Friend Sub EmpirePrincessBack(ByVal MovePt As modStructures.Point2d, ByVal iLayer As Integer, ByVal iColor As System.Drawing.Color, ByVal iSLayer As Long, ByVal iSColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayer)
        gActiveCAD.SetColor(-1, iColor)

        Dim dptSSRDart, dptSSLDart As modStructures.Point2d

        Select Case giGarmentType
            Case 11
                Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select

        Call GetHip(FHip, BHip)
        ' BChest isn't loaded here, so the value from the last GetChest call in another Empire
        ' routine is used.
        Call GetSkirtBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        dptSSRDart.X = gdpEmpireBRDart.X
        dptSSRDart.Y = udtSetting.RaiseWaist
        dptSSLDart.X = gdpEmpireBLDart.X
        dptSSLDart.Y = udtSetting.RaiseWaist

        ' Center back is placed as in EmpireBack: X -(gdBodyWidth - gdCbIndent) at RaiseWaist.
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = udtSetting.RaiseWaist

        Select Case udtStyle.BWaistStyle
            Case 2
                CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth
                dptSSRDart.Y = dptSSRDart.Y + (udtSetting.CbWaistDepth / 2)
                dptSSLDart.Y = dptSSLDart.Y + (udtSetting.CbWaistDepth / 2)
                dpP0.X = dptSSRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dptSSRDart, gdpEmpireBSideWaist, CbWaistPt, dptSSRDart)
                dpP0.X = dptSSLDart.X
                FindInt(dpP0, dptSSLDart, gdpEmpireBSideWaist, CbWaistPt, dptSSLDart)
            Case 3
                CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
                dptSSRDart.Y = dptSSRDart.Y - (udtSetting.CbWaistDepth / 2)
                dptSSLDart.Y = dptSSLDart.Y - (udtSetting.CbWaistDepth / 2)
                dpP0.X = dptSSRDart.X
                dpP0.Y = 0
                FindInt(dpP0, dptSSRDart, gdpEmpireBSideWaist, CbWaistPt, dptSSRDart)
                dpP0.X = dptSSLDart.X
                FindInt(dpP0, dptSSLDart, gdpEmpireBSideWaist, CbWaistPt, dptSSLDart)
        End Select

        Select Case udtStyle.BClosure
            ' Only BClosure 1 gets a plain line starting at -SeamAll; a positive gdCbIndent or a
            ' "Bodysuit" gives a plain line from 0, and the rest use DrawCB.
            Case 1
                dpP0.X = CbWaistPt.X
                dpP0.Y = -udtSetting.SeamAll
                AddLineBP(dpP0, CbWaistPt)
            Case Else
                If gdCbIndent > 0 Then
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = 0
                    AddLineBP(dpP0, CbWaistPt)
                Else
                    Select Case udtStyleText.UStyle
                        Case "Bodysuit"
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = 0
                            AddLineBP(dpP0, CbWaistPt)
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = -udtSetting.SeamAll
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            Call DrawCB(dpP0, dpP1)
                    End Select
                End If
        End Select

        ' Center-back panel: the waistline to the left dart, then its vertical up from Y 0.
        AddLineBP(CbWaistPt, dptSSLDart)

        dpP0.X = dptSSLDart.X
        dpP0.Y = 0

        AddLineBP(dpP0, dptSSLDart)

        ' Side-panel lines: the right dart to gdpEmpireBSideWaist, the right dart's vertical, and
        ' the side seam.
        gActiveCAD.SetLayer(-1, iSLayer)
        gActiveCAD.SetColor(-1, iSColor)

        AddLineBP(dptSSRDart, gdpEmpireBSideWaist)

        dpP0.X = dptSSRDart.X
        dpP0.Y = 0
        AddLineBP(dpP0, dptSSRDart)
        AddLineBP(BSideWaist, gdpEmpireBSideWaist)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        Call SeparatePieces(iLayer, dpP0)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' The side layer is separated without the LDarts check used on the front.
        Call SeparatePieces(CInt(iSLayer), dpP0)

    End Sub

    ''' <summary>
    ''' Draws a ten-gored empire front at a constant height RaiseWaist as three panels. Center front
    ''' to RDartPt goes on layer 108, the panel between the darts on 109, and LDartPt to the side on
    ''' 110. The three layers are separated at MovePt.Y and layer 108 is set again. Only the X of
    ''' the two dart points is used, and UClosure picks the center-front edge as in EmpireFront.
    ''' </summary>
    Friend Sub EmpireTenGoredFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Dim dHsSLgth, SsSIAngle, SsSRAngle As Double

        GetExtensions(FExtension, BExtension)
        'Empire Line Height
        'Empire Waistline
        Select Case giGarmentType
            Case 11
                Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select

        'Front Side Waist Point
        FHip = Abs(FSideHip.X)
        ' FChest isn't loaded in this routine, so the last value stored by GetChest is used.
        Call GetSkirtFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        dHsSLgth = udtSetting.RaiseWaist
        ' SsSIAngle holds the X of the side panel's top corner, -gdEmpireFWaistLength, and
        ' SsSRAngle the X of its bottom corner at the side waist. With 6 and -7, the side line
        ' runs from (-6, RaiseWaist) to (-7, 0).
        SsSIAngle = -gdEmpireFWaistLength
        SsSRAngle = FSideWaist.X
        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dHsSLgth

        Select Case udtStyle.UClosure
            Case 1, 13, 14
                Call DrawCF(dpP0, CfWaistPt)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 2
                AddLineBP(dpP0, CfWaistPt)

            Case Else
                ' Other closures use DrawCF from the origin to the waist height, with no SeamAll
                ' extension.
                Call DrawCF(dpP0, CfWaistPt)

        End Select

        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth
        AddLineBP(CfWaistPt, dpP1)

        ' The RDartPt vertical, drawn first on layer 108 for the center panel.
        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        dpP0.X = RDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        ' The same vertical is drawn again on layer 109 so the middle panel has its own copy; the
        ' LDartPt vertical is handled the same way for layers 109 and 110.
        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = LDartPt.X
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 110)
        gActiveCAD.SetColor(-1, colLSSFront)

        dpP0.X = LDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = SsSIAngle
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        ' Side seam of the side panel, from the top corner at SsSIAngle down to SsSRAngle at Y 0.
        dpP0.X = SsSIAngle
        dpP0.Y = dHsSLgth
        dpP1.X = SsSRAngle
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' All three layers are separated with the same offset point.
        Call SeparatePieces(108, dpP0)
        Call SeparatePieces(109, dpP0)
        Call SeparatePieces(110, dpP0)

        ' Sets layer 108 and colLFront again after drawing on 110.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)


    End Sub

    ''' <summary>
    ''' Back mirror of EmpireTenGoredFront. The center-back edge sits at X -gdBodyWidth, and the
    ''' panels go on layers 112 (center back to LDartPt), 113 (between the darts) and 114 (RDartPt
    ''' to the side). All three layers are separated at MovePt.Y, with no layer reset afterwards.
    ''' </summary>
    Friend Sub EmpireTenGoredBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Dim dHsSLgth, SsSIAngle, SsSRAngle As Double
        Select Case giGarmentType
            Case 11
                Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select
        'Back Side Waist Point
        BHip = (gdBodyWidth - Abs(BSideHip.X))
        ' BChest isn't loaded here; the last stored value is used.
        Call GetSkirtBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        dHsSLgth = udtSetting.RaiseWaist
        ' Side panel top corner; gdBodyWidth 10 and gdEmpireBWaistLength 7 give X -3.
        SsSIAngle = -(gdBodyWidth - gdEmpireBWaistLength)
        SsSRAngle = BSideWaist.X
        'Empire Line Height
        'Empire Waistline
        dpP0.X = -gdBodyWidth
        ' The center-back edge runs from SeamAll below 0 to SeamAll above the empire height.
        ' LClosure 3 draws it as a plain line, and other values use DrawCB.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = (dHsSLgth + udtSetting.SeamAll)
        Select Case udtStyle.LClosure
            Case 3
                AddLineBP(dpP0, dpP1)
            Case Else
                Call DrawCB(dpP0, dpP1)

        End Select

        ' Center-back panel top, from center back to LDartPt at the empire height.
        dpP0.X = -gdBodyWidth
        dpP0.Y = dHsSLgth
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = LDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = RDartPt.X
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        ' Side panel top, from RDartPt to the side corner at SsSIAngle.
        dpP0.X = RDartPt.X
        dpP0.Y = dHsSLgth
        dpP1.X = SsSIAngle
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        ' Side seam of the back side panel, from (SsSIAngle, height) to (BSideWaist.X, 0).
        dpP0.X = SsSIAngle
        dpP0.Y = dHsSLgth
        dpP1.X = SsSRAngle
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' All three back layers share the one offset point.
        Call SeparatePieces(112, dpP0)
        Call SeparatePieces(113, dpP0)
        Call SeparatePieces(114, dpP0)

    End Sub

    ''' <summary>
    ''' Draws only the center-front panel of a side-panel empire front on layer 108. It draws the
    ''' center-front edge chosen by UClosure, the empire waistline at RaiseWaist out to RDartPt.X
    ''' and that X's vertical, then separates at MovePt.Y. No side panel is drawn here.
    ''' </summary>
    Friend Sub EmpireSidePanelFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        ' FExtension is needed when UClosure 1, 13 or 14 draws the extension lines.
        GetExtensions(FExtension, BExtension)

        Dim dHsSLgth As Double

        Select Case giGarmentType
            Case 11
                Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            Case Else
                Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)
        End Select

        ' The empire line is level at RaiseWaist; FWaistStyle is not applied here.
        dHsSLgth = udtSetting.RaiseWaist

        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dHsSLgth

        Select Case udtStyle.UClosure
            Case 1, 13, 14
                Call DrawCF(dpP0, CfWaistPt)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 2
                AddLineBP(dpP0, CfWaistPt)

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Bodysuit"
                        AddLineBP(dpP0, CfWaistPt)
                    Case Else

                        Call DrawCF(dpP0, CfWaistPt)
                End Select

        End Select

        ' The waistline runs from center front to the panel edge at RDartPt.X.
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth
        AddLineBP(CfWaistPt, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dHsSLgth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        ' Only layer 108 is separated.
        Call SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the center-back panel of a side-panel empire back on layer 112: the center-back edge
    ''' at -gdBodyWidth, the empire line to LDartPt.X and that X's vertical, then separates at
    ''' MovePt.Y. It loads no dimensions.
    ''' </summary>
    Friend Sub EmpireSidePanelBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Dim dHsSLgth As Double

        dHsSLgth = udtSetting.RaiseWaist


        ' For giGarmentType 11 the edge runs from 0 to the empire height as a plain line under any
        ' BClosure. Other types extend it SeamAll at both ends, drawn plain for BClosure 1 and
        ' with DrawCB otherwise.
        Select Case udtStyle.BClosure
            Case 1
                If giGarmentType = 11 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0

                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dHsSLgth

                    AddLineBP(dpP0, dpP1)
                Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dHsSLgth + udtSetting.SeamAll
                    AddLineBP(dpP0, dpP1)
                End If

            Case Else
                If giGarmentType = 11 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0

                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dHsSLgth

                    AddLineBP(dpP0, dpP1)
                Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dHsSLgth + udtSetting.SeamAll
                    Call DrawCB(dpP0, dpP1)
                End If
        End Select

        ' Empire waistline, from center back to the panel edge at LDartPt.X.
        dpP0.X = -gdBodyWidth
        dpP0.Y = dHsSLgth
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a full-width symmetric empire front on layer 108. It draws center front with DrawCF
    ''' and an empire line from +gdEmpireFWaistLength to -gdEmpireFWaistLength at RaiseWaist. Two
    ''' sides slope from those ends to ±FWaist at Y 0, and the layer is then separated.
    ''' </summary>
    Friend Sub EmpireFrontBothSides(ByVal MovePt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Dim dHsSLgth, SsSIAngle, SsSRAngle As Double

        ' Loads the extensions and knit-skirt dimensions; FWaist from these is used below as the
        ' bottom half-width.
        GetExtensions(FExtension, BExtension)
        'Empire Line Height

        Call GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        dHsSLgth = udtSetting.RaiseWaist
        SsSIAngle = gdEmpireFWaistLength
        SsSRAngle = FWaist

        Dim dpCfHip As modStructures.Point2d

        dpCfHip.X = -FSideWaist.X
        dpCfHip.Y = FSideWaist.Y
        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dHsSLgth

        Call DrawCF(dpP0, CfWaistPt)

        ' With gdEmpireFWaistLength 6 and FWaist 7, the top runs from (6, h) to (-6, h) and the
        ' sides end at (-7, 0) and (7, 0).
        dpP0.X = gdEmpireFWaistLength
        dpP0.Y = dHsSLgth
        dpP1.X = -gdEmpireFWaistLength
        dpP1.Y = dHsSLgth

        AddLineBP(dpP0, dpP1)

        ' Each side line joins an end of the empire line to the waist half-width at Y 0.
        dpP0.X = -gdEmpireFWaistLength
        dpP0.Y = dHsSLgth
        dpP1.X = -FWaist
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = gdEmpireFWaistLength
        dpP0.Y = dHsSLgth
        dpP1.X = FWaist
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y
        Call SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a fly piece on layer 102 in colUSFront. It is 1.5 wide and dLgth long below Y 0, with
    ''' a curved lower corner. Seams are added when SeamAll is positive, then the piece is flipped,
    ''' labeled "Fly" and separated to a position that depends on the garment.
    ''' </summary>
    Friend Sub FlyFront()
        ' Every line of the piece is drawn on layer 102, which AddSeams, FlipSelected and
        ' SeparatePieces are then given.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        'Male
        Dim dWidth, dLgth As Double

        dWidth = 1.5
        Select Case udtStyleText.LStyle
            Case "Boxers"
                ' "Boxers" lengthen it to 10 + 2 × WaistbandWidth + SeamAll + 0.125; a width of 1
                ' and a seam of 0.5 give 12.625.
                dLgth = 10 + (udtSetting.WaistbandWidth * 2) + udtSetting.SeamAll + 0.125
            Case Else
                dLgth = 10
        End Select

        ' Top edge, from X 0 to X -1.5 along Y 0.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dWidth
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' The straight outer edge stops 2 above the bottom, leaving room for the curve.
        dpP0.X = -dWidth
        dpP0.Y = -(dLgth - 2)
        dpP1.X = -dWidth
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)


        ' Center edge, the full length from the bottom up to Y 0.
        dpP0.X = 0
        dpP0.Y = -dLgth
        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' Circle marking at the bottom of the center edge, (0, -dLgth).
        Call CircleMarking(dpP0)

        ' The arc goes from the end of the outer straight edge through a point 1.25 inward and 0.1
        ' above the bottom, to the bottom of the center edge. For dLgth 10 that is (-1.5, -8),
        ' (-0.25, -9.9), (0, -10).
        dpP0.X = -dWidth
        dpP0.Y = -(dLgth - 2)
        dpP1.X = (-dWidth) + 1.25
        dpP1.Y = (-dLgth) + 0.1
        dpP2.X = 0
        dpP2.Y = -dLgth

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -dWidth
        dpP0.Y = 0
        dpP1.X = -dWidth
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -dLgth
        dpP1.X = 0
        dpP1.Y = -dLgth

        AddLineBP(dpP0, dpP1)

        ' Seams are added before the flip, so they are flipped with the outline.
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        FlipSelected(102)

        ' The label goes at (-1, -1), inside the piece near its top.
        dpP0.X = -1
        dpP0.Y = -1
        gsPieceName = "Fly"
        Call DrawText(dpP0, 102)

        ' Only garment type 6 sets a separation point: (9, 15) for "Boxers", otherwise (4,
        ' gdSideseam). For any other type, dpP0 still holds the label position (-1, -1) when
        ' passed to SeparatePieces.
        Select Case giGarmentType
            Case 6
                Select Case udtStyleText.LStyle
                    Case "Boxers"
                        dpP0.X = 9
                        dpP0.Y = 15
                    Case Else
                        dpP0.X = 4
                        dpP0.Y = gdSideseam
                End Select

        End Select

        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a closure extension ClosureWidth (2) wide beside the front side seam, from the band
    ''' top down to the hip. Its corners are dpS0 at band-top height, dpS1 at the waist and dpS2 at
    ''' the hip; lines join them and connect back to SsTopPt and FSideHip. On the sloped path it
    ''' reads CfTopPt, so a front casing must have run first.
    ''' </summary>
    Friend Sub FrontSideButtonClosure(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        Dim ClosureWidth As Double

        ' Fixed at 2 here; the back closure uses 4.
        ClosureWidth = 2
        Dim dpS0, dpS1 As modStructures.Point2d

        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case Else
                ' A waist without a band gives height 0, so on the level path dpS0 and dpS1
                ' coincide.
                dWaistHeight = 0
        End Select

        ' This straight-above SsTopPt serves the level case; the sloped branch replaces it.
        SsTopPt.X = FSideWaist.X
        SsTopPt.Y = FSideWaist.Y + dWaistHeight

        ' Unequal drops or HemlineSweep 2 rebuild SsTopPt along the waistline and offset both
        ' corners from it with Locate.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            ' Uses CfTopPt as left by the last front casing, passed with a negative distance of
            ' ClosureWidth.
            Locate(SsTopPt, CfTopPt, -ClosureWidth, dpS0)
            Locate(FSideWaist, CfWaistPt, -ClosureWidth, dpS1)
        Else
            ' Level case: with FSideWaist at (-8, 3) and a height of 1.5, dpS0 is (-10, 4.5) and
            ' dpS1 is (-10, 3).
            dpS0.X = FSideWaist.X - ClosureWidth
            dpS0.Y = FSideWaist.Y + dWaistHeight
            dpS1.X = FSideWaist.X - ClosureWidth
            dpS1.Y = FSideWaist.Y
        End If

        Dim dpS2 As modStructures.Point2d
        ' HemlineSweep 2 places the hip corner off the side seam with Locate and LinePt at
        ' +gdRAngle; otherwise it lies straight under dpS1 at hip height.
        If udtStyle.HemlineSweep = 2 Then
            Locate(FSideHip, FSideWaist, ClosureWidth, dpS2)
            LinePt(FSideHip, dpS2, ClosureWidth, gdRAngle, dpS2)
        Else
            dpS2.X = dpS1.X
            dpS2.Y = FSideHip.Y
        End If

        ' The outer edge runs from the band top through the waist to the hip, then closes back to
        ' the side hip point.
        AddLineBP(dpS1, dpS0)
        AddLineBP(dpS2, dpS1)
        AddLineBP(FSideHip, dpS2)

        ' Top edge of the extension, from the side band top to dpS0.
        AddLineBP(SsTopPt, dpS0)

    End Sub

    ''' <summary>
    ''' Back counterpart of FrontSideButtonClosure, with ClosureWidth 4, offsets toward +X and
    ''' reversed angle signs. The band-top edge between dpS1 and dpS0 is drawn only for LWaist 1 or
    ''' 3. It adds marking lines through the midpoints of the hip, waist and top edges. On the
    ''' sloped path it reads CbTopPt from an earlier back casing.
    ''' </summary>
    Friend Sub BackSideButtonClosure(ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)

        Dim ClosureWidth As Double
        ' Fixed at 4, twice the front width.
        ClosureWidth = 4
        Dim dpS0, dpS1 As modStructures.Point2d

        Select Case udtStyle.LWaist
            Case 1
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case Else
                dWaistHeight = 0
        End Select

        SsTopPt.X = BSideWaist.X
        SsTopPt.Y = BSideWaist.Y + dWaistHeight

        ' Unequal back drops or HemlineSweep 2 choose the sloped construction.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Locate(SsTopPt, CbTopPt, -ClosureWidth, dpS0)
            Locate(BSideWaist, CbWaistPt, -ClosureWidth, dpS1)
        Else
            ' Level path: dpS0 is offset 4 in X, but dpS1 is still found by Locate along the
            ' waistline.
            dpS0.X = BSideWaist.X + ClosureWidth
            dpS0.Y = BSideWaist.Y + dWaistHeight
            Locate(BSideWaist, CbWaistPt, -ClosureWidth, dpS1)
        End If

        Dim dpS2 As modStructures.Point2d

        ' HemlineSweep 2 builds the hip corner with -gdRAngle, the mirror of the front.
        If udtStyle.HemlineSweep = 2 Then
            Locate(BSideHip, BSideWaist, ClosureWidth, dpS2)
            LinePt(BSideHip, dpS2, ClosureWidth, -gdRAngle, dpS2)
        Else
            dpS2.X = dpS1.X
            dpS2.Y = BSideHip.Y
        End If

        ' The vertical edge at the top of the extension is drawn only when the waist has a band.
        If udtStyle.LWaist = 1 Or udtStyle.LWaist = 3 Then AddLineBP(dpS1, dpS0)
        AddLineBP(dpS2, dpS1)
        AddLineBP(BSideHip, dpS2)

        ' P0 is the midpoint of the hip edge, P1 of the waist edge and P2 of the top edge. The
        ' markings run hip to waist and top to waist; with SsTopPt at (-4, 4.5) and dpS0 at (0,
        ' 4.5), P2 is (-2, 4.5).
        LocateMid(dpS2, BSideHip, P0)
        LocateMid(BSideWaist, dpS1, P1)
        LocateMid(SsTopPt, dpS0, P2)

        Call DrawMarkings(P0, P1)
        Call DrawMarkings(P2, P1)

        AddLineBP(SsTopPt, dpS0)


    End Sub

    ''' <summary>
    ''' Draws a placket strip PlacketWidth wide to the left of the front side seam, from waist to
    ''' hem. It draws the outer edge and a center marking, optional waist and hem closing lines, and
    ''' hem markings when there is no extension, the sweep is 1 and there is a seam allowance.
    ''' </summary>
    Friend Sub FrontSideseamPlacket(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d)

        Dim PlacketWidth As Double
        Dim dpTp1 As modStructures.Point2d
        Dim dpTp2 As modStructures.Point2d

        ' With ButtonWidth 0.75 and SeamAll 0.5: 1.5 + 0.375 + 0.5 = 2.375.
        PlacketWidth = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
        dpTp1.X = FSideWaist.X - PlacketWidth
        dpTp1.Y = FSideWaist.Y

        ' The waist edge of the placket is drawn for LWaist 2 or 4.
        Select Case udtStyle.LWaist
            Case 2, 4
                AddLineBP(dpTp1, FSideWaist)
        End Select

        ' Garment type 2 also gets the waist edge.
        If giGarmentType = 2 Then AddLineBP(dpTp1, FSideWaist)

        ' The hem corner is found from the hem toward the waist, at +gdRAngle and the placket
        ' width.
        Locate(FSideHem, FSideWaist, PlacketWidth, dpTp2)
        LinePt(FSideHem, dpTp2, PlacketWidth, gdRAngle, dpTp2)

        AddLineBP(dpTp1, dpTp2)

        ' The center marking runs from half the width along the waist to the midpoint of the hem
        ' edge.
        dpP0.X = FSideWaist.X - (PlacketWidth / 2)
        dpP0.Y = FSideWaist.Y
        LocateMid(FSideHem, dpTp2, dpP1)
        Call DrawMarkings(dpP0, dpP1)

        ' The hem edge is drawn when there is a center-front extension or hem treatment, or when
        ' the hem is swept.
        If udtSetting.CfExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then AddLineBP(FSideHem, dpTp2)

        ' Three vertical hem lines, HemWidth long, go down from the hem: DrawHemline at the side,
        ' a plain line at the outer edge and DrawHemline at the center.
        If udtSetting.CfExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then

            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemline(FSideHem, dpP1)
            dpP0.X = FSideHem.X - PlacketWidth
            dpP0.Y = FSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)
            dpP0.X = FSideHem.X - (PlacketWidth / 2.0#)
            dpP0.Y = FSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            Call DrawHemline(dpP0, dpP1)

        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of FrontSideseamPlacket. The strip lies to the right of the back side seam,
    ''' with a single ButtonWidth in the width and -gdRAngle at the hem. All three hem lines use
    ''' DrawHemline.
    ''' </summary>
    Friend Sub BackSideseamPlacket(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHem As modStructures.Point2d)

        Dim PlacketWidth As Double
        Dim dpTp1 As modStructures.Point2d
        Dim dpTp2 As modStructures.Point2d

        ' With ButtonWidth 0.75 and SeamAll 0.5: 0.75 + 0.375 + 0.5 = 1.625.
        PlacketWidth = (udtSetting.ButtonWidth) + 0.375 + udtSetting.SeamAll

        dpTp1.X = BSideWaist.X + PlacketWidth
        dpTp1.Y = BSideWaist.Y
        ' The hem corner is found from the hem toward the waist, mirrored with -gdRAngle.
        Locate(BSideHem, BSideWaist, PlacketWidth, dpTp2)
        LinePt(BSideHem, dpTp2, PlacketWidth, -gdRAngle, dpTp2)

        Select Case udtStyle.LWaist
            Case 2, 4
                AddLineBP(dpTp1, BSideWaist)

        End Select

        ' Garment type 2 also gets the waist edge, as on the front.
        If giGarmentType = 2 Then AddLineBP(dpTp1, BSideWaist)

        AddLineBP(dpTp1, dpTp2)

        ' The center marking starts half the width to the right of the side waist.
        dpP0.X = BSideWaist.X + (PlacketWidth / 2)
        dpP0.Y = BSideWaist.Y

        LocateMid(BSideHem, dpTp2, dpP1)

        Call DrawMarkings(dpP0, dpP1)

        ' CbExtension, hem treatment or a swept hem closes the strip along the hem.
        If udtSetting.CbExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then AddLineBP(BSideHem, dpTp2)

        ' Outer-edge and center hem lines use DrawHemline here, where the front draws the outer
        ' one as a plain line.
        If udtSetting.CbExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then

            dpP1.X = BSideHem.X
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

            DrawHemline(BSideHem, dpP1)

            dpP0.X = BSideHem.X + PlacketWidth
            dpP0.Y = BSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

            Call DrawHemline(dpP0, dpP1)

            dpP0.X = BSideHem.X + (PlacketWidth / 2)
            dpP0.Y = BSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

            Call DrawHemline(dpP0, dpP1)

        End If

    End Sub

    '-------------------------------
    ' Old code for knit miniskirt.
    '-------------------------------
    Friend Sub DrawSkirtFrontCasingOLD()

        ' Draws a front band from the module fields CfWaistPt and FSideWaist, not parameters, so
        ' those fields must already hold waist points. The height is fixed at WaistbandWidth + 0.5
        ' regardless of LWaist, only the level construction is used, and neither dWaistHeight nor
        ' the top-point fields are touched. It zeroes FExtension and gdFHemlineExt and records
        ' gdFWaistLength.
        FExtension = 0
        gdFHemlineExt = 0
        'Front Waistline Shape
        Dim ssHeight As Double
        ' A waistband width of 1 gives a 1.5 band.
        ssHeight = udtSetting.WaistbandWidth + 0.5
        Dim ssTp1, ssTp2, ssTpMid, cfTpMid As modStructures.Point2d
        ssTp2.X = FSideWaist.X
        ssTp2.Y = FSideWaist.Y + ssHeight

        ssTp1.X = CfWaistPt.X
        ssTp1.Y = CfWaistPt.Y + ssHeight

        'Set Center Fold position point
        ssTpMid.X = FSideWaist.X
        ' Halfway up the band at the side seam; with FSideWaist.Y 3 and height 1.5 that is Y 3.75.
        ssTpMid.Y = FSideWaist.Y + (ssHeight / 2)
        cfTpMid.X = CfWaistPt.X + FExtension
        cfTpMid.Y = CfWaistPt.Y + (ssHeight / 2)

        ' Marks the waistline between the module's waist points.
        Call DrawMarkings(CfWaistPt, FSideWaist)

        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        AddLineBP(FSideWaist, ssTp2)

        AddLineBP(ssTp1, ssTp2)

        ' First marking, at half band height.
        Call DrawMarkings(cfTpMid, ssTpMid)
        'Set waistline marking at side ss
        ssTpMid.X = FSideWaist.X
        ' Second marking, 0.5 above the waist at both ends.
        ssTpMid.Y = FSideWaist.Y + 0.5
        cfTpMid.X = CfWaistPt.X
        cfTpMid.Y = CfWaistPt.Y + 0.5
        Call DrawMarkings(cfTpMid, ssTpMid)
        ' Circle marking 0.5 left of the center-front end of that marking and 0.25 above the
        ' waist.
        dpP0.X = cfTpMid.X - 0.5
        dpP0.Y = CfWaistPt.Y + 0.25
        Call CircleMarking(dpP0)


        ' dpP1 copies the center-front top so the center edge runs from the waist to the band top.
        dpP1.X = ssTp1.X
        dpP1.Y = ssTp1.Y

        AddLineBP(CfWaistPt, dpP1)

    End Sub

    ' Front side closure for narrow mini skirt placket.
    Friend Sub FrontSidePlacketClosure(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        ' Local working points: dpClosure is the arc's middle point and FSideHemCrotch the hip
        ' corner of the strip.
        Dim sguOffset As Double
        Dim dpClosure, FSideHemCrotch As modStructures.Point2d


        ' The strip beside the front side seam is 1 wide; SsTopPt is overwritten with its waist
        ' corner.
        sguOffset = 1
        ' Unequal drops or HemlineSweep 2 build the waist corner from the waist toward the hip,
        ' turned by -gdRAngle; the level case simply moves 1 left.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Locate(FSideWaist, FSideHip, sguOffset, SsTopPt)
            LinePt(FSideWaist, SsTopPt, sguOffset, -gdRAngle, SsTopPt)
        Else
            SsTopPt.X = FSideWaist.X - sguOffset
            SsTopPt.Y = FSideWaist.Y

        End If

        ' HemlineSweep 2 builds the hip corner with +gdRAngle; otherwise it lies 1 left of the
        ' hip.
        If udtStyle.HemlineSweep = 2 Then
            Locate(FSideHip, FSideWaist, sguOffset, FSideHemCrotch)
            LinePt(FSideHip, FSideHemCrotch, sguOffset, gdRAngle, FSideHemCrotch)
        Else
            FSideHemCrotch.X = FSideHip.X - sguOffset
            FSideHemCrotch.Y = FSideHip.Y
        End If

        ' Waist edge of the strip, from its corner to the side waist.
        AddLineBP(SsTopPt, FSideWaist)
        ' WaistFit 1 with any sweep other than 2 gets a curved inner edge; every other combination
        ' gets a straight line.
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.HemlineSweep
                    Case 2
                        AddLineBP(SsTopPt, FSideHemCrotch)
                    Case Else
                        ' The arc passes 1 left of the hip and 0.25 above it. With FSideWaist at
                        ' (-8, 3) and FSideHip at (-8, -6) on the level path, it runs from (-9, 3)
                        ' through (-9, -5.75) to (-9, -6).
                        dpClosure.X = FSideHip.X - 1
                        dpClosure.Y = FSideHip.Y + 0.25
                        AddArcBP(SsTopPt, dpClosure, FSideHemCrotch)
                End Select
            Case Else
                AddLineBP(SsTopPt, FSideHemCrotch)
        End Select

        ' Hip edge of the strip, closing it at the side hip.
        AddLineBP(FSideHip, FSideHemCrotch)

    End Sub

    ' Back side closure for narrow mini skirt placket.
    Friend Sub BackSidePlacketClosure(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)
        ' Local working points: dpClosure is the arc's middle point and BSideHemCrotch the hip
        ' corner of the back strip.
        Dim sguOffset As Double
        Dim dpClosure, BSideHemCrotch As modStructures.Point2d


        ' The back strip is 2 wide and lies to the right of the side seam; SsTopPt is overwritten
        ' here as well.
        sguOffset = 2
        ' Same tests as the front, with the angle signs reversed: +gdRAngle at the waist corner.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Locate(BSideWaist, BSideHip, sguOffset, SsTopPt)
            LinePt(BSideWaist, SsTopPt, sguOffset, gdRAngle, SsTopPt)
        Else
            SsTopPt.X = BSideWaist.X + sguOffset
            SsTopPt.Y = BSideWaist.Y

        End If

        ' HemlineSweep 2 builds the hip corner with -gdRAngle; otherwise it lies 2 right of the
        ' hip.
        If udtStyle.HemlineSweep = 2 Then
            Locate(BSideHip, BSideWaist, sguOffset, BSideHemCrotch)
            LinePt(BSideHip, BSideHemCrotch, sguOffset, -gdRAngle, BSideHemCrotch)
        Else
            BSideHemCrotch.X = BSideHip.X + sguOffset
            BSideHemCrotch.Y = BSideHip.Y
        End If

        ' The arc point is computed whichever inner edge is chosen: 2 right of the hip and 0.25
        ' above it, which on the non-swept path is 0.25 above BSideHemCrotch.
        dpClosure.X = BSideHip.X + sguOffset
        dpClosure.Y = BSideHip.Y + 0.25

        AddLineBP(SsTopPt, BSideWaist)
        ' WaistFit 1 with a sweep other than 2 gets the arc; every other combination gets a
        ' straight inner edge.
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.HemlineSweep
                    Case 2
                        AddLineBP(SsTopPt, BSideHemCrotch)
                    Case Else
                        AddArcBP(SsTopPt, dpClosure, BSideHemCrotch)
                End Select
            Case Else
                AddLineBP(SsTopPt, BSideHemCrotch)
        End Select

        AddLineBP(BSideHip, BSideHemCrotch)

    End Sub


End Module
