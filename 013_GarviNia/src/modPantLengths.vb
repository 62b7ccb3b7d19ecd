''' <summary>
''' Works out where the front and back pant legs end and draws their side seams, inseams, hemlines,
''' hem allowances, cuffs, stirrups, raised or faced waists and gusset pieces into gActiveCAD,
''' branching on udtStyle.PantLegStyle, udtStyle.PantsHemline and the udtStyleText style names. The
''' *PantLength routines compute the Ss and Inseam hem points and the side-seam length
''' gdPantSsLength. The Draw* routines take those points, trace the leg outline, and store
''' gdFHemline, gdBHemline and their sum gdRuffleLength. SlackFrontPantLength and
''' BoyfriendFrontPantLength must run before their back partners, which reuse the front's
''' gdPantSsLength, and DrawPantsFrontHemline must run before DrawPantsBackHemline, which adds the
''' front's gdFHemline. The module-level points and numbers are scratch space that nearly every
''' routine overwrites, and PantGusset sets gdGussetLength, which the leg routines use to place the
''' gusset notch on the crotch curve.
''' </summary>
Module modPantLengths
    ''' <summary>
    ''' Depth of the hem fold below the hem line. Each hemline routine resets it before use: SeamAll
    ''' when udtStyle.PantsHemline is above 0, HemWidth when it is 0. Example: SeamAll 0.625 with
    ''' PantsHemline 2 gives 0.625, while PantsHemline 0 with HemWidth 1.5 gives 1.5.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Crotch and hip midpoints; in this module they only travel through the GetPantDimensions
    ''' calls in the two Slack length routines.
    ''' </summary>
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    ''' <summary>
    ''' Result of gActiveCAD.Last in PantGusset; SetDoNotCopyXData is called only when it is True.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Waist, hip and crotch points shared with GetPantDimensions. SlackFrontPantLength and
    ''' SlackBackPantLength pass them in at their start, and the wrap-pant branches move FSideHip,
    ''' FSideWaist, BSideHip and BSideWaist afterwards. DrawPantsBackHighWaist and
    ''' DrawPantsBackFacedWaist read CbWaistPt from here rather than from a parameter.
    ''' </summary>
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' Copy of the hem side point that the princess routines take before any flare rotation moves
    ''' Ss, so their godet-style hem arcs sit at the unflared hem height.
    ''' </summary>
    Dim MidFlarePt As Point2d
    Dim FCrotchPt As Point2d
    Dim BCrotchPt As Point2d
    ''' <summary>
    ''' Where the centre of the first waist dart meets the new top edge of a raised or faced waist;
    ''' set by FindInt in the waist routines.
    ''' </summary>
    Dim DartPt1 As Point2d
    ''' <summary>
    ''' Quarter-hip widths. GetHip fills them for wrap pants, and the bodysuit routines set them to
    ''' udtMeas.HipCir / 4.
    ''' </summary>
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim Crotch As Double
    ''' <summary>
    ''' Scratch for the flare rotations: a hem point is turned about its knee point by dAngle while
    ''' its distance, LegLength, from that point is kept.
    ''' </summary>
    Dim dAngle As Double
    Dim LegLength As Double
    ''' <summary>
    ''' Grain offset, hem width and crotch extension for each piece. They are passed to
    ''' GetPantDimensions by the Slack routines and set directly by the bodysuit routines.
    ''' </summary>
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    ''' <summary>
    ''' Scratch points reused by almost every routine here. A caller must not expect any of them to
    ''' keep its value across a call into this module.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d

    Dim FDart As Double
    Dim BDart As Double
    ''' <summary>
    ''' Centres of the hem and of the knee line, overwritten by each stirrup routine.
    ''' </summary>
    Dim MidHem As Point2d
    Dim MidKnee As Point2d
    ''' <summary>
    ''' Side-seam hip points; the Slack length routines build every front and back hem position from
    ''' their X.
    ''' </summary>
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d

    ''' <summary>
    ''' Calculates the Sideseam and Inseam Coordinates for the Front Pant Pattern
    ''' What it actually does is calculate the length of the pant such that
    ''' the pant will fit the person's inseam length.  Also, the markings for the 
    ''' hemline are calculated.
    ''' </summary>
    ''' <param name="Ss">Bottom of the Sidseam</param>
    ''' <param name="Inseam">Bottom of the Inseam</param>
    ''' <remarks></remarks>
    Friend Sub SlackFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' Length of the front crotch curve, used only by the wrap branch to take the curve off the
        ' finished length.
        Dim NewFHip As Double
        ' Hands all the shared geometry fields to GetPantDimensions first, because each branch
        ' below builds its points from FSideHip, FSideWaist, FGrain, FHem, FCrotchExt and
        ' FCrotchPt.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        ' KneeDepth - gdCrotchDepth is the drop from crotch to knee. When the leg ends no more
        ' than 5 past that, gathered (1) and fitted (3) legs become tapered (2), except for
        ' Culottes and Pegged. Example: KneeDepth 22 and gdCrotchDepth 10 give a limit of 17, so
        ' PantsFinLength 15 switches. The change is written into udtStyle and udtStyleText, so the
        ' back routine and every drawing routine later see the tapered style.
        If (udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth + 5)) Then
            If udtStyleText.LStyle <> "Culottes" And udtStyleText.LStyle <> "Pegged" Then
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 3
                        udtStyle.PantLegStyle = 2
                        udtStyleText.PantLegStyle = "Tapered"
                    Case Else
                End Select
            End If
        End If
        ' A kick flare (5) becomes tapered when the finished length is more than 3 shorter than
        ' giInseam. Example: giInseam 30 makes any PantsFinLength under 27 tapered, and this also
        ' changes the global style for the routines that follow.
        If udtSetting.PantsFinLength < (giInseam - 3) Then
            Select Case udtStyle.PantLegStyle
                Case Is = 5
                    'This rarely happens.
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                Case Else
            End Select
        End If
        ' Each branch finds Inseam first and then Ss on the same horizontal. It then stores the
        ' side-seam length that SlackBackPantLength copies onto the back.
        Select Case udtStyle.PantLegStyle
            Case Is = 2
                'Tapered Leg
                dpP0.X = FCrotchExt - 0.75
                ' dpP0 is the lower end of the front crotch curve, the point where
                ' DrawPantsFrontSSInseam ends its crotch arc in its tapered and wrap branches.
                ' dpP1 lies on Y 0 at the grain-centred inseam X and gives the direction of the
                ' inseam.
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + FHem / 2
                dpP1.Y = 0.0#
                ' Locate places Inseam PantsFinLength - FCrotchExt from the curve end, toward
                ' dpP1, with FCrotchExt taken off the finished length for the part above the curve
                ' end. Example: PantsFinLength 28 and FCrotchExt 3 put Inseam 25 from dpP0.
                Call Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                ' P2 lies 20 to the side of Inseam at the same height, so Inseam–P2 is a
                ' horizontal hem line. FindInt crosses that line with the side seam P0–P1, which
                ' runs from one below hip depth (raised by SsDrop) to the hem side X on Y 0. The
                ' crossing gives Ss level with Inseam.
                P2.X = Inseam.X - 20.0#
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - FHem / 2
                P1.Y = 0.0#
                Call FindInt(Inseam, P2, P0, P1, Ss)
                ' Only the Y values from the intersection are kept. Both X values are reset so the
                ' hem is exactly FHem wide and centred on the grain line at FSideHip.X + FGrain.
                ' Example: FSideHip.X -10, FGrain 5 and FHem 8 give Ss.X -9 and Inseam.X -1.
                Inseam.X = FSideHip.X + FGrain + FHem / 2
                Ss.X = FSideHip.X + FGrain - FHem / 2
                ' Wrap pants push the front side seam further from X 0 by half of FHip: FSideHip.X
                ' -10 with FHip 10 becomes -15. FSideWaist, Ss and P0 follow, so the stored
                ' side-seam length is measured along the moved seam.
                If udtStyleText.LStyle = "Wrap Pants" Then
                    'Find Sideseam
                    Call GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                    P0.X = FSideHip.X
                End If
                ' gdPantSsLength is what SlackBackPantLength lays along the back side seam, so the
                ' front and back side seams come out the same length.
                gdPantSsLength = LINELENGTH(P0, Ss)
            Case Is = 1, 3, 5
                '1 Gathered 1,Fitted 3,Kick Flare 
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + FHem / 2
                dpP1.Y = 0.0#
                Call Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                ' Gathered, fitted and kick-flare legs find Inseam in the same way as the tapered
                ' branch. Their side seam, however, starts at the knee side point (hem side X plus
                ' KneeCir, at KneeDepth below the waist raised by SsDrop) instead of at the hip.
                ' gdPantSsLength therefore holds only the knee-to-hem length.
                P0.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                P0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - FHem / 2
                P1.Y = 0.0#
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                Call FindInt(Inseam, P2, P0, P1, Ss)
                Inseam.X = FSideHip.X + FGrain + FHem / 2
                Ss.X = FSideHip.X + FGrain - FHem / 2
                gdPantSsLength = LINELENGTH(P0, Ss)
            Case Is = 4
                ' 4 Wrap Pants   
                dpP1.X = FCrotchExt - 0.5
                dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                dpP2.X = FCrotchExt - 0.75
                dpP2.Y = FCrotchPt.Y - FCrotchExt
                ' Wrap pants use the real crotch-curve length. NewFHip is the arc from FCrotchPt,
                ' through the bend half an extension down, to the curve end, the same arc
                ' DrawPantsFrontSSInseam draws for this style.
                NewFHip = LENGTHOFARC(FCrotchPt, dpP1, dpP2)
                ' Both points share X FCrotchExt - 0.75, so the inseam drops straight down from
                ' the curve end and Inseam sits PantsFinLength - NewFHip below it. Example:
                ' PantsFinLength 28 with a 3.4 curve puts Inseam 24.6 lower.
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FCrotchExt - 0.75
                dpP1.Y = 0.0#
                Call Locate(dpP0, dpP1, udtSetting.PantsFinLength - NewFHip, Inseam)
                P2.X = Inseam.X - 20.0#
                P2.Y = Inseam.Y
                ' The side seam is vertical at FSideHip.X from one below hip depth, so Ss simply
                ' takes Inseam's height. Unlike the other branches, SsDrop is not added to the
                ' start point here.
                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                Ss.X = FSideHip.X
                Ss.Y = Inseam.Y
                If udtStyleText.LStyle = "Wrap Pants" Then
                    'Find Sideseam
                    Call GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                gdPantSsLength = LINELENGTH(P0, Ss)
        End Select
        ' Only gathered and tapered legs shift the finished hem by PantHemMove. On the front the
        ' side seam has the smaller X, so subtracting moves both hem points toward the side-seam
        ' edge. Example: PantHemMove 0.5 turns Ss.X -9 into -9.5 and Inseam.X -1 into -1.5.
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2
                Ss.X = Ss.X - udtSetting.PantHemMove
                Inseam.X = Inseam.X - udtSetting.PantHemMove
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Calculates the Sideseam and Inseam Coordinates for the Back Pant Pattern
    ''' What it actually does is calculate the length of the pant such that
    ''' the pant will fit the person's inseam length.  Also, the markings for the 
    ''' hemline are calculated.
    ''' </summary>
    ''' <param name="Ss">Bottom of the Sidseam</param>
    ''' <param name="Inseam">Bottom of the Inseam</param>
    ''' <remarks></remarks>
    Friend Sub SlackBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' Passes the shared geometry to GetPantDimensions as the front does. gdPantSsLength must
        ' already hold the front side-seam length from SlackFrontPantLength, and any leg-style
        ' change the front made is already in udtStyle.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Select Case udtStyle.PantLegStyle
            Case Is = 2
                'Tapered Leg
                dpP0.X = BSideHip.X
                dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                ' Back pieces are mirrored: the grain offset is subtracted. The side seam sits at
                ' BSideHip.X - BGrain + BHem / 2 and the inseam at the smaller X, BSideHip.X -
                ' BGrain - BHem / 2.
                dpP1.X = BSideHip.X - BGrain + BHem / 2
                dpP1.Y = 0.0#
                ' Locate lays the front side-seam length down the back side seam from the hip
                ' point. Here Ss is found first, the reverse of the front, so that both side seams
                ' match.
                Call Locate(dpP0, dpP1, gdPantSsLength, Ss)
                ' A horizontal through Ss is crossed with the back inseam, which runs from the
                ' crotch point at -(gdBodyWidth + BCrotchExt) toward the hem inseam X on Y 0. The
                ' result is Inseam, level with Ss.
                P2.X = Ss.X + 20.0#
                P2.Y = Ss.Y
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - BHem / 2
                P1.Y = 0.0#
                Call FindInt(Ss, P2, P0, P1, Inseam)
                ' X values are reset to the grain-centred hem as on the front, so the back hem is
                ' exactly BHem wide. Example: BSideHip.X -30, BGrain 5 and BHem 9 give Inseam.X
                ' -39.5 and Ss.X -30.5.
                Inseam.X = BSideHip.X - BGrain - BHem / 2
                Ss.X = BSideHip.X - BGrain + BHem / 2
                ' Wrap pants move the back side seam toward X 0 by half of BHip: BSideHip.X -30
                ' with BHip 10 becomes -25. The opposite direction to the front keeps the two wrap
                ' edges apart.
                If udtStyleText.LStyle = "Wrap Pants" Then
                    'Find Sideseam
                    Call GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
            Case Is = 1, 3, 5
                '1 Gathered 1,Fitted 3,Kick Flare 5
                dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                ' The side seam starts at the back knee side point, BHem / 2 plus KneeCir to the
                ' larger-X side of the grain line. This matches the front branch, which measured
                ' gdPantSsLength from its own knee point.
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + BHem / 2
                dpP1.Y = 0.0#
                Call Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - BHem / 2
                P1.Y = 0.0#
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                Call FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = BSideHip.X - BGrain - BHem / 2
                Ss.X = BSideHip.X - BGrain + BHem / 2
            Case Is = 4
                '4 Wrap Pants
                dpP0.X = BSideHip.X
                ' The wrap back side seam is vertical from one below hip depth, taking its height
                ' from FSideWaist.Y. The inseam is vertical at -(gdBodyWidth + BCrotchExt - 1),
                ' the X that DrawPantsBackSSInseam also uses for its wrap inseam.
                dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                dpP1.X = BSideHip.X
                dpP1.Y = 0.0
                Call Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P2.X = Ss.X + 20.0#
                P2.Y = Ss.Y
                P0.X = -(gdBodyWidth + BCrotchExt - 1)
                P0.Y = FCrotchPt.Y
                P1.X = -(gdBodyWidth + BCrotchExt - 1)
                P1.Y = 0.0#
                Call FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = -(gdBodyWidth + BCrotchExt - 1)
                If udtStyleText.LStyle = "Wrap Pants" Then
                    'Find Sideseam
                    Call GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
        End Select
        ' This mirrors the front shift. The back side seam has the larger X, so adding PantHemMove
        ' again moves both hem points toward the side-seam edge.
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2
                Ss.X = Ss.X + udtSetting.PantHemMove
                Inseam.X = Inseam.X + udtSetting.PantHemMove
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Boyfriend front hem points. The inseam drops straight from the crotch-curve end, and the hem
    ''' is placed FHem to the inseam side of a point straight below the side hip. The parameters
    ''' shadow the module fields of the same names, so only the caller's values are read.
    ''' gdPantSsLength is set here for BoyfriendBackPantLength.
    ''' </summary>
    Friend Sub BoyfriendFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal FSideHip As Point2d, ByVal FHem As Double, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d)

        Dim NewFHip As Double
        Dim dFinLen As Double

        ' Churidaar styles get 4 of extra length, so PantsFinLength 28 becomes 32; every other
        ' UStyle uses the finished length as it is.
        dFinLen = udtSetting.PantsFinLength
        Select Case udtStyleText.UStyle
            Case Is = "Churidaar Pants"
                dFinLen = udtSetting.PantsFinLength + 4
        End Select
        'Find where the inseam intersects the knee.
        dpP1.X = FCrotchExt - 0.5
        dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
        dpP2.X = FCrotchExt - 0.75
        dpP2.Y = FCrotchPt.Y - FCrotchExt
        ' NewFHip is the length of the crotch arc that DrawPantsFrontSSInseam draws. Taking it off
        ' the length makes the inseam, curve included, come to dFinLen.
        NewFHip = LENGTHOFARC(FCrotchPt, dpP1, dpP2)
        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = FCrotchPt.Y - FCrotchExt
        dpP1.X = FCrotchExt - 0.75
        dpP1.Y = 0.0#
        ' The direction point shares the curve end's X, so Inseam lies straight below it at
        ' dFinLen - NewFHip. Example: dFinLen 32 with a 3.4 arc gives 28.6.
        Call Locate(dpP0, dpP1, dFinLen - NewFHip, Inseam)
        ' Ss is placed directly below the side hip at Inseam's height, then Inseam is moved to
        ' exactly FHem from it. Example: FSideHip.X -10 and FHem 8 give Inseam.X -2, whatever X
        ' Locate produced.
        Ss.X = FSideHip.X
        Ss.Y = Inseam.Y
        Inseam.X = Ss.X + FHem
        ' The stored side-seam length is the hip-to-hem distance less 1, so 30 is stored as 29.
        ' BoyfriendBackPantLength lays this length down the back side seam.
        gdPantSsLength = LINELENGTH(FSideHip, Ss) - 1
    End Sub

    ''' <summary>
    ''' Boyfriend back hem points. Ss lies gdPantSsLength straight below the back hip reference, so
    ''' BoyfriendFrontPantLength must have run first. Inseam is BHem toward the smaller X at the
    ''' same height, mirroring the front.
    ''' </summary>
    Friend Sub BoyfriendBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal BSideHip As Point2d, ByVal BHem As Double, ByVal BSideWaist As Point2d)
        dpP0.X = BSideHip.X
        ' HipDepth + 1 - SsDrop below the waist is the same hip reference that the slack routines
        ' write as HipDepth + 1, then + SsDrop.
        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1 - udtSetting.SsDrop)
        dpP1.X = BSideHip.X
        dpP1.Y = 0.0#
        Call Locate(dpP0, dpP1, gdPantSsLength, Ss)
        ' Ss.X is forced back onto the hip X after Locate, which keeps the back side seam
        ' vertical.
        Ss.X = BSideHip.X
        Inseam.X = Ss.X - BHem
        Inseam.Y = Ss.Y
    End Sub


    ''' <summary>
    ''' Draws a line from the bottom of the Sideseam to the Hipline
    ''' </summary>
    ''' <param name="FSideHip">Coordinates of the Hipline on the Front Sideseam</param>
    ''' <param name="SsAtKnee">Bottom of Sideseam at the Knee</param>
    ''' <param name="Ss">Bottom of the Sidseam</param>
    ''' <param name="Inseam">Bottom of the Inseam</param>
    ''' <remarks></remarks>
    Friend Sub DrawNoInseamPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal SsAtKnee As Point2d, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' Tapered (2) and wrap (4) legs get one straight side seam from hip to hem, and both
        ' outcomes of the length test draw that same line. Every other leg style breaks the side
        ' seam at SsAtKnee.
        Select Case udtStyle.PantLegStyle
            Case Is = 2, 4
                'Straight Leg, Wrap Pants
                If udtSetting.PantsFinLength < (udtSetting.KneeDepth - gdCrotchDepth) Then
                    dpP1.X = FSideHip.X
                    ' The side seam starts 1 + HipShape below the hip point, the offset that every
                    ' side-seam drawer in this module uses. HipShape 0.5 starts it 1.5 lower.
                    dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP1, Ss)
                Else
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP1, Ss)
                End If
            Case Else
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                AddLineBP(dpP1, SsAtKnee)
                AddLineBP(SsAtKnee, Ss)
        End Select
        ' Seated figures get no hemline here, and gdFHemline keeps whatever value it held before.
        If udtMeas.SeatedFigure = False Then
            DrawHemline(Ss, Inseam)
            gdFHemline = LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Draws a line from the bottom of the Sideseam to the Hipline
    ''' </summary>
    ''' <param name="BSideHip">Coordinates of the Hipline on the Back Sideseam</param>
    ''' <param name="SsAtKnee">Bottom of Sideseam at the Knee</param>
    ''' <param name="Ss">Bottom of the Sidseam</param>
    ''' <param name="Inseam">Bottom of the Inseam</param>
    ''' <remarks></remarks>
    Friend Sub DrawNoInseamPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal SsAtKnee As Point2d, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' Mirror of DrawNoInseamPantsFrontSSInseam for the back piece. Here gdBHemline is the
        ' value that is either set from the hem or left alone for seated figures.
        Select Case udtStyle.PantLegStyle
            Case Is = 2, 4
                'Straight Leg, Wrap Pants
                If udtSetting.PantsFinLength < (udtSetting.KneeDepth - gdCrotchDepth) Then
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP1, Ss)
                Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP1, Ss)
                End If
            Case Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                AddLineBP(dpP1, SsAtKnee)
                AddLineBP(SsAtKnee, Ss)
        End Select
        If udtMeas.SeatedFigure = False Then
            DrawHemline(Ss, Inseam)
            gdBHemline = LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Draws the front hem for the chosen leg style and hem finish and records gdFHemline. Control
    ''' passes through three stages: early exits for seated panel styles and for Boyfriend with
    ''' seams, a leg-style switch that draws most hems, and a hem-finish switch that adds circular
    ''' cuts, stirrups, plain lines or the hem allowance.
    ''' </summary>
    Friend Sub DrawPantsFrontHemline(ByVal Ss As Point2d, ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal Inseam As Point2d)
        Dim SeamWidth As Double
        Dim Bot As Point2d
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                ' Side plackets widen the side allowance by two button widths plus 0.375. Example:
                ' ButtonWidth 0.75 and SeamAll 0.625 give 2.5.
                SeamWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                SeamWidth = udtSetting.SeamAll
        End Select
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        'KneeLine Front Leg
        Bot.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
        ' Bot is the front knee side point. It is used only as the direction for a gathered leg's
        ' circular cut further down.
        Bot.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' Both extensions are cleared on every front call, so a style that is not a panel never
        ' passes an earlier pattern's 1 on to DrawPantsBackHemline.
        udtSetting.CfExtension = 0
        udtSetting.CbExtension = 0
        Select Case udtStyleText.LStyle
            Case Is = "Side Panel", "Panel"
                ' Seated panel styles with giGarmentType other than 5 get a curved hem. The
                ' midpoint of Ss–Inseam is lowered by CfExtension, which is 1, and the arc through
                ' it replaces the whole hem. The routine then exits without setting gdFHemline.
                If udtMeas.SeatedFigure And giGarmentType <> 5 Then 'Not a dress.
                    udtSetting.CfExtension = 1
                    udtSetting.CbExtension = 1
                    LocateMid(Ss, Inseam, P0)
                    P0.Y = P0.Y - udtSetting.CfExtension
                    AddArcBP(Ss, P0, Inseam)
                    Exit Sub
                End If
            Case Else
        End Select
        If udtStyleText.LStyle = "Boyfriend" Then
            'Dresses don't have a hem Allowance
            If udtSetting.SeamAll > 0 Then
                ' Within this branch LStyle is Boyfriend, so SeamWidth equals SeamAll. With seams
                ' on, the hem is drawn here and the routine exits; with SeamAll 0 it stores
                ' gdFHemline and carries on to the leg-style switch.
                Select Case udtStyle.PantsHemline
                    ' Finish codes 2 to 4 and 6 to 11 get a plain hem line; every other code gets
                    ' a hem allowance box drawn with DrawHemlineSeam.
                    Case Is = 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        'Right Leg
                        If udtStyleText.LStyle <> "Side Placket" Then
                            ' The box sides are vertical and HemAllowance tall. One sits SeamWidth
                            ' outside Ss and one SeamAll outside Inseam, and they are joined
                            ' across the bottom. Example: Ss.X -9, SeamAll 0.625 and HemAllowance
                            ' 1.5 give a side from X -9.625 at the hem down 1.5.
                            dpP0.X = Ss.X - SeamWidth
                            dpP0.Y = Ss.Y - HemAllowance
                            dpP1.X = Ss.X - SeamWidth
                            dpP1.Y = Ss.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        'Left Leg
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, dpP1)
                        'From Left Inseam to right Sideseam
                        dpP0.X = Ss.X - SeamWidth
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
                ' Exiting here leaves gdFHemline unchanged on this path.
                Exit Sub
            Else
                gdFHemline = LINELENGTH(Ss, Inseam)
            End If
        End If
        ' Main leg-style switch. It draws the hem for most styles and records gdFHemline, except
        ' in the godet branch, which records nothing.
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2, 5
                'Gathered 1, Tapered 2, Kick Flare 5
                Select Case udtStyleText.PantsHemline
                    ' Only the text name None draws a hemline in this branch; other finishes are
                    ' drawn by the hem-finish switch below.
                    Case Is = "None"
                        DrawHemline(Ss, Inseam)
                    Case Else
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case Is = 3
                'Godets
                dpP1.X = Inseam.X - 1
                ' The godet hem is an arc from Ss to Inseam that bows through a point 1 toward Ss
                ' from Inseam and 0.25 below it.
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case Is = 4
                'Wrap Pants
                Select Case udtStyle.PantsHemline
                    ' Wrap pants draw their whole hem in this branch, which is why the hem-finish
                    ' switch below skips wrap legs for circular cuts and plain lines.
                    Case Is = 14
                        'Cuffs
                        Call DrawMarkings(Ss, Inseam)
                        ' Cuffs: markings along the hem, two verticals 2 × PantCuffWidth below the
                        ' hem ends joined across the bottom, and a fold line at one cuff width.
                        ' Example: PantCuffWidth 1.5 extends the piece 3 below the hem, with the
                        ' fold 1.5 down.
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Inseam.X
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth * 2
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Is = 13
                        'Circular Cut
                        'If it's Circular Cut, the arc is longer.  If it's petal arc, the 
                        'measurement is still 9 1/8
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' P1 is FrontHemDepth up the side seam from Ss, toward the lowered hip
                        ' point. The arc runs from P1 to Inseam and passes through a point 0.25
                        ' toward Ss on the hem line.
                        Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                        P2.X = Inseam.X - 0.25
                        P2.Y = Inseam.Y
                        AddArcBP(P1, P2, Inseam)
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        'Straight
                        DrawHemline(Ss, Inseam)
                        ' With seams on, an allowance box HemAllowance deep is drawn, with its
                        ' sides SeamAll outside each hem end. Side Placket leaves out the
                        ' side-seam edge.
                        If udtSetting.SeamAll > 0 Then
                            'No seam for dresses.
                            'Left Leg
                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - HemAllowance
                            dpP1.X = Ss.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            'From Left Sideseam to right Sideseam
                            If udtStyleText.LStyle <> "Side Placket" Then
                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                            'Right Leg
                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X + udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
        End Select
        ' Hem-finish switch, run after the leg-style switch for every leg style.
        Select Case udtStyle.PantsHemline
            Case Is = 13
                'Circular Cut
                'If it's Circular Cut, the arc is longer.  If it's petal arc, the 
                'measurement is still 9 1/8
                Select Case udtStyle.PantLegStyle
                    ' A gathered leg takes its circular-cut direction from the knee side point
                    ' Bot; every other leg uses the lowered hip point.
                    Case Is = 1
                        Call Locate(Ss, Bot, udtSetting.FrontHemDepth, P1)
                    Case Else
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        Call Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                End Select
                P2.X = Inseam.X - 0.25
                P2.Y = Inseam.Y
                ' Wrap legs already drew this arc in the leg-style switch.
                If udtStyle.PantLegStyle <> 4 Then AddArcBP(P1, P2, Inseam)
            ' Finish code 1 draws stirrups between the hem and the knee line. The knee inseam
            ' point is passed first and the knee side point second, matching StirrupsFront's
            ' parameter order.
            Case Is = 1
                'KneeLine Front Leg
                dpP0.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + FHem / 2 - udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StirrupsFront(Ss, Inseam, dpP1, dpP0)
            Case Is = 2, 3, 4, 6, 7, 8, 9, 10, 11
                If udtStyle.PantLegStyle <> 4 Then AddLineBP(Ss, Inseam)
            Case Else
                ' The remaining finish codes add the separate hem allowance only for gathered,
                ' tapered and kick-flare legs, and only when seams are on and giGarmentType is not
                ' 1.
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                            'Dresses don't have a hem allowance.
                            'what about a seat allowance for the pants?
                            Call DrawPantFrontHemAllowance(Ss, Inseam, FSideHip)
                        End If
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' Back counterpart of DrawPantsFrontHemline with the X offsets mirrored. It also sets
    ''' gdRuffleLength to gdFHemline + gdBHemline, so the front hemline must be drawn first for the
    ''' sum to cover both pieces.
    ''' </summary>
    Friend Sub DrawPantsBackHemline(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BSideHip As Point2d, ByVal BSideWaist As Point2d)
        Dim SeamWidth As Double
        Dim Bot As Point2d
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                ' The back placket width uses one button width and two seam allowances.
                ' ButtonWidth 0.75 and SeamAll 0.625 give 2.375, where the front gives 2.5 for the
                ' same values.
                SeamWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll * 2
            Case Else
                SeamWidth = udtSetting.SeamAll
        End Select
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        ' Sailor joins the panel styles for the seated curved hem on the back only.
        Select Case udtStyleText.LStyle
            Case Is = "Side Panel", "Panel", "Sailor"
                If udtMeas.SeatedFigure And giGarmentType <> 5 Then 'Not a dress.
                    ' After the front routine CbExtension is 0 or 1, and 0 is raised to 1 here, so
                    ' the back hem always bows. The midpoint moves by +CbExtension, the opposite
                    ' sign to the front's -CfExtension.
                    If udtSetting.CbExtension = 0 Then
                        udtSetting.CbExtension = 1
                    End If
                    LocateMid(Ss, Inseam, P0)
                    P0.Y = P0.Y + udtSetting.CbExtension
                    AddArcBP(Ss, P0, Inseam)
                    Exit Sub
                End If
            Case Else
        End Select
        'KneeLine Back Leg
        Bot.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        ' Bot is the back knee side point and serves only as the direction for a gathered leg's
        ' circular cut.
        Bot.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        If udtStyleText.LStyle = "Boyfriend" Then
            'Dresses don't have a hem Allowance
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.PantsHemline
                    Case Is = 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        'Left Leg
                        If udtStyleText.LStyle <> "Side Placket" Then
                            dpP0.X = Ss.X + SeamWidth
                            dpP0.Y = Ss.Y - HemAllowance
                            dpP1.X = Ss.X + SeamWidth
                            dpP1.Y = Ss.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        'Right Leg
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, dpP1)
                        'From Left Sideseam to Right Inseam
                        dpP0.X = Ss.X + SeamWidth
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                End Select
                ' On this path the ruffle length is summed before exiting, using whatever
                ' gdFHemline holds at the time.
                gdBHemline = LINELENGTH(Ss, Inseam)
                gdRuffleLength = gdFHemline + gdBHemline
                Exit Sub
            End If
        End If
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2, 5
                'Gathered 1, Tapered 2, Kick Flare 5
                Select Case udtStyle.PantsHemline
                    ' The back tests the numeric finish code 0, where the front tests the text
                    ' None.
                    Case Is = 0
                        DrawHemline(Ss, Inseam)
                    Case Else
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
            Case Is = 3
                'Godets
                dpP1.X = Inseam.X + 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case Is = 4
                'Wrap Pants
                Select Case udtStyle.PantsHemline
                    Case Is = 14
                        'Cuffs
                        Call DrawMarkings(Ss, Inseam)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Inseam.X
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth * 2
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Is = 13
                        'Circular Cut
                        'If it's Circular Cut, the arc is longer.  If it's petal arc, the 
                        'measurement is still 9 1/8
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                        ' Mirror of the front circular cut. The bow point is 0.25 to the larger-X
                        ' side of Inseam, and the same FrontHemDepth is used on the back.
                        P2.X = Inseam.X + 0.25
                        P2.Y = Inseam.Y
                        AddArcBP(P1, P2, Inseam)
                    Case 2, 3, 4, 10, 6, 7, 8, 9, 11
                        'Tapered 2, Kick Flare
                        'Godets and flare(6), Princess Seamed 7
                        AddLineBP(Ss, Inseam)
                    Case Else
                        'Straight
                        DrawHemline(Ss, Inseam)
                        If udtSetting.SeamAll > 0 Then
                            'Dresses don't have a hem allowance.
                            'Left Leg
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            ' Allowance box for the back straight hem. Its bottom runs from
                            ' SeamAll beyond Inseam to SeamWidth beyond Ss, HemAllowance below the
                            ' hem.
                            dpP0.Y = Inseam.Y - HemAllowance
                            dpP1.X = Ss.X + SeamWidth
                            dpP1.Y = Inseam.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            'From Right Sideseam to Left Sideseam
                            If udtStyleText.LStyle <> "Side Placket" Then
                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                            'Right Leg
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
        End Select
        ' gdRuffleLength is summed before the finish switch, from the hem lengths stored so far.
        ' The godet branch above does not update gdBHemline.
        gdRuffleLength = gdFHemline + gdBHemline
        ' Finish switch as on the front. Here the circular arc and the plain line are added for
        ' every leg style, wrap included.
        Select Case udtStyle.PantsHemline
            Case Is = 13
                'Circular Cut
                'If it's Circular Cut, the arc is longer.  If it's petal arc, the 
                'measurement is still 9 1/8
                Select Case udtStyle.PantLegStyle
                    Case Is = 1
                        Call Locate(Ss, Bot, udtSetting.FrontHemDepth, P1)
                    Case Else
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Call Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                End Select
                P2.X = Inseam.X + 0.25
                P2.Y = Inseam.Y
                AddArcBP(P1, P2, Inseam)
            Case Is = 1
                'KneeLine Back Leg
                dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                ' Back knee points for the stirrups. dpP0 is the inseam side, BHem / 2 plus
                ' KneeCir below the grain X, and dpP1 is the side-seam side; both are passed in
                ' StirrupsBack's order.
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StirrupsBack(Ss, Inseam, dpP0, dpP1)
            Case Is = 2, 3, 4, 6, 7, 8, 9, 10, 11
                AddLineBP(Ss, Inseam)
            Case Else
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                            Call DrawPantBackHemAllowance(Ss, Inseam, BSideHip)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws a Slack Front Leg on the Pants Pattern
    ''' </summary>
    ''' <param name="Ss">Bottom of the Front Sideseam</param>
    ''' <param name="Inseam">Bottom of the Inseam</param>
    ''' <param name="dKneeLine">Right Angle Distance from the Knee Line to the Waist</param>
    ''' <remarks></remarks>

    Friend Sub DrawPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal dKneeLine As Double)
        ' Legs that reach past the knee are drawn per leg style. Shorter legs fall to the Else
        ' branch, which uses no knee points.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    ' For giGarmentType 6 the side seam depends on the style: No Sideseam styles
                    ' draw none, Wrap Pants start at FSideHip itself, and all others start 1 +
                    ' HipShape lower.
                    Select Case giGarmentType
                        Case Is = 6
                            Select Case udtStyleText.LStyle
                                Case Is = "No Sideseam", "No Ss Boyfriend"
                                Case Is = "Wrap Pants"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                    ' Godet notch: a filled mark GodetHeight up the side seam from Ss toward the
                    ' hip start point.
                    If udtStyle.PantsHemline = 3 Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    ' Front crotch curve: from FCrotchPt through (FCrotchExt - 0.5, half an
                    ' extension lower) to (FCrotchExt - 0.75, one extension lower). Example:
                    ' FCrotchExt 3 with FCrotchPt.Y -10 puts those points at Y -11.5 and -13. The
                    ' inseam then continues straight from the curve end, as SlackFrontPantLength
                    ' assumed.
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    ' Gusset notch: a filled mark half of gdGussetLength along the crotch curve
                    ' and an open circle at FCrotchPt. gdGussetLength comes from PantGusset, so
                    ' that piece must be drawn first for the mark to match it.
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)

                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 1
                    ' Gathered 1
                    'KneeLine Front Leg
                    'Add a little seat allowance on the Knee line.
                    FGrain = FGrain - udtSetting.PantHemMove
                    ' FGrain is a ByVal copy. Reducing it by PantHemMove moves the knee points
                    ' toward the side seam by the same amount that SlackFrontPantLength moved the
                    ' hem, without changing the caller's value. For the Gathered style the
                    ' hip-to-knee side seam and the crotch-to-knee arc are not drawn; only the
                    ' knee-to-hem lines are.
                    If udtStyleText.LStyle <> "Gathered" Then
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP1.Y = dKneeLine
                        AddLineBP(dpP0, dpP1)
                    End If
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    AddLineBP(dpP0, Ss)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    If udtStyleText.LStyle <> "Gathered" Then
                        ' The inseam arc runs from FCrotchPt to the knee inseam point and bows
                        ' through a point 0.25 above it.
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = dKneeLine + 0.25
                        dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP2.Y = dKneeLine
                        AddArcBP(FCrotchPt, dpP1, dpP2)
                    End If
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    AddLineBP(dpP0, Inseam)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 3
                    'Kick-Flare (Fitted)3
                    'KneeLine Front Leg
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    ' Kick flare: INCHtoRAD turns half of PantFlare into an angle for the
                    ' knee-to-hem segment, and LinePt turns Ss about the knee point by -dAngle at
                    ' the same LegLength. Ss is ByRef, so the caller's hem side point moves too.
                    ' Example: PantFlare 3 asks for 1.5 of flare on this seam.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeLine
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    ' The inseam hem point turns about its own knee point by +dAngle, the opposite
                    ' sense to the side seam, so each seam takes half the flare.
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)
                Case Is = 4
                    Select Case giGarmentType
                        Case Is = 6
                            Select Case udtStyleText.LStyle
                                Case Is = "No Sideseam", "No Ss Boyfriend"
                                Case Is = "Wrap Pants"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    If udtStyleText.LStyle = "Side Placket" Then
                                        DrawMarkings(dpP0, Ss)
                                    Else
                                        AddLineBP(dpP0, Ss)
                                    End If
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            If udtStyleText.LStyle = "Side Placket" Then
                                DrawMarkings(dpP0, Ss)
                            Else
                                AddLineBP(dpP0, Ss)
                            End If
                    End Select
                    If udtStyle.PantsHemline = 3 Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 5
                    'Kick-Flare (old style)5
                    'KneeLine Front Leg
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    ' Old-style flare moves the hem points as style 3 does, then curves each
                    ' knee-to-hem seam through a point 0.25 above the new hem point.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    ' When the knee and hem X agree to one decimal the seam is nearly vertical, so
                    ' it is drawn as a line rather than an arc through almost collinear points.
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(dpP0, Ss)
                    Else
                        AddArcBP(dpP0, dpP1, Ss)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeLine
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(dpP0, Inseam)
                    Else
                        AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            ' Short legs: the side seam as above, then the inseam as one arc from the crotch
            ' extension at crotch height that bows through a point 0.25 above Inseam.
            Select Case giGarmentType
                Case Is = 6
                    Select Case udtStyleText.LStyle
                        Case Is = "No Sideseam", "No Ss Boyfriend"
                        Case Is = "Wrap Pants"
                            AddLineBP(FSideHip, Ss)
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select
            ' The arc starts at X FCrotchExt, not at FCrotchPt. The gusset mark is measured along
            ' this arc, while the open circle still goes on FCrotchPt.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(dpP0, dpP1, Inseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(FCrotchPt)
            End If
        End If
        ' Godet insert marking at the hem centre: a centre line GodetHeight tall, two sides from
        ' SeamAll either side of the midpoint up to its top, and a filled mark at the tip.
        ' Example: SeamAll 0.625 and GodetHeight 8 give a triangle 1.25 wide and 8 tall.
        If udtStyleText.PantsHemline = "Godets" Then
            Call LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            Call DrawPleatCenter(dpP1, P0)
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            Call DrawPleatCenter(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            Call DrawPleatCenter(dpP0, dpP1)
            Call FilledCircleMarking(dpP1)
        End If
    End Sub

    Friend Sub DrawPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal BCrotchExt As Double, ByVal BCrotchPt As Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal dKneeLine As Double)
        ' Mirror of DrawPantsFrontSSInseam. Knee and hem offsets use BSideHip.X - BGrain, the
        ' inseam lies at the smaller X, and the flare rotations take the opposite signs.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    'Straight 
                    Select Case giGarmentType
                        Case Is = 6
                            Select Case udtStyleText.LStyle
                                Case Is = "Wrap Pants"
                                    AddLineBP(BSideHip, Ss)
                                Case Is = "No Sideseam", "No Ss Boyfriend"
                                Case Else
                                    dpP0.X = BSideHip.X
                                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    ' The tapered back inseam is a straight line from the hem to BCrotchPt with no
                    ' curve, and the gusset mark is placed along it with Locate.
                    AddLineBP(Inseam, BCrotchPt)
                    If udtStyle.PantGusset = True Then
                        Call Locate(BCrotchPt, Inseam, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, BCrotchPt, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    ' Overalls with seams get a line parallel to the side seam, SeamAll away from
                    ' it. P0 and P1 sit SeamAll in from each end along the seam, and each is then
                    ' turned about its end by gdRAngle in opposite senses.
                    If giGarmentType = 5 Then
                        'Old Style is for Drop Back Dresses and Overalls
                        If udtStyleText.UStyle = "Overalls" Then
                            'This is for a tapered leg pant.  
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BSideHip.X
                                dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                Call Locate(dpP0, Ss, udtSetting.SeamAll, P0)
                                Call Locate(Ss, dpP0, udtSetting.SeamAll, P1)
                                Call LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                                Call LinePt(Ss, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                Call AddLineBP(P0, P1)
                            End If
                        End If
                    End If
                Case Is = 1
                    ' Gathered 1
                    'KneeLine Back Leg
                    BGrain = BGrain - udtSetting.PantHemMove
                    ' As on the front, the ByVal BGrain is reduced by PantHemMove so the knee
                    ' points shift with the hem. The Gathered style skips the hip-to-knee line and
                    ' the crotch arc.
                    If udtStyleText.LStyle <> "Gathered" Then
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        dpP1.Y = dKneeLine
                        AddLineBP(dpP0, dpP1)
                    End If
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    AddLineBP(dpP0, Ss)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    If udtStyleText.LStyle <> "Gathered" Then
                        ' The back inseam arc runs from the knee inseam point, bows through a
                        ' point 0.25 above it, and ends at BCrotchPt.
                        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        dpP0.Y = dKneeLine
                        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        dpP1.Y = dKneeLine + 0.25
                        AddArcBP(dpP0, dpP1, BCrotchPt)
                    End If
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP0, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    AddLineBP(Inseam, dpP1)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP1, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 3
                    'KneeLine Back Leg
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    ' Back flare: INCHtoRAD gets the knee point first, the side seam turns by
                    ' +dAngle and the inseam by -dAngle, the reverse of the front. Example:
                    ' PantFlare 3 gives 1.5 per seam, as on the front.
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    Call LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    AddLineBP(dpP0, Ss)
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeLine + 0.25
                    dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP2.Y = dKneeLine
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    Call LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    AddLineBP(dpP0, Inseam)
                Case Is = 4
                    Select Case giGarmentType
                        Case Is = 6
                            Select Case udtStyleText.LStyle
                                Case Is = "Wrap Pants"
                                    AddLineBP(BSideHip, Ss)
                                Case Is = "No Sideseam", "No Ss Boyfriend"
                                Case Else
                                    dpP0.X = BSideHip.X
                                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                    If udtStyleText.LStyle = "Side Placket" Then
                                        DrawMarkings(dpP0, Ss)
                                    Else
                                        AddLineBP(dpP0, Ss)
                                    End If
                            End Select
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            If udtStyleText.LStyle = "Side Placket" Then
                                DrawMarkings(dpP0, Ss)
                            Else
                                AddLineBP(dpP0, Ss)
                            End If
                    End Select
                    If udtStyle.PantsHemline = 3 Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    ' The wrap back inseam runs vertically at -(gdBodyWidth + BCrotchExt - 1), the
                    ' X that SlackBackPantLength gave Inseam. An arc runs from BCrotchPt down to
                    ' the knee on that line.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = dKneeLine + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = dKneeLine
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    AddLineBP(Inseam, dpP2)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP2, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 5
                    'KneeLine Back Leg
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    Call LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(dpP0, Ss)
                    Else
                        AddArcBP(dpP0, dpP1, Ss)
                    End If
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeLine + 0.25
                    dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP2.Y = dKneeLine
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    Call LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(dpP0, Inseam)
                    Else
                        AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            Select Case giGarmentType
                Case Is = 6
                    Select Case udtStyleText.LStyle
                        Case Is = "Wrap Pants"
                            AddLineBP(BSideHip, Ss)
                        Case Is = "No Sideseam", "No Ss Boyfriend"
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select
            ' Short back legs: one arc from Inseam that bows through a point 0.25 above it and
            ' ends at BCrotchPt.
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(Inseam, dpP1, BCrotchPt)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(BCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(BCrotchPt)
            End If
        End If
        ' Same godet insert marking as the front routine, centred on the back hem.
        If udtStyleText.PantsHemline = "Godets" Then
            Call LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            Call DrawPleatCenter(dpP1, P0)
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            Call DrawPleatCenter(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            Call DrawPleatCenter(dpP0, dpP1)
            Call FilledCircleMarking(dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Draws a Princess Pant Front Leg on the Pants Pattern
    ''' </summary>
    ''' <param name="DartPt1">Location of the Lengthwise Stitch</param>
    ''' <param name="FSideHip">Hipline on the Sideseam Front</param>
    ''' <param name="FSideWaist">Waistline on the Sideseam Front</param>
    ''' <param name="FCrotchExt">Front Crotchline</param>
    ''' <param name="FCrotchPt">Point where the Inseam meets the Crotchline</param>
    ''' <param name="FGrain">Front Grain</param>
    ''' <param name="FHem">Front Hem</param>
    ''' <param name="Ss">Location of the Sideseam at the Hem</param>
    ''' <param name="Inseam">Location of the Inseam at the Hem</param>
    ''' <param name="dKneeLine">Distance from the bottom of the Sideseam to the Knee</param>
    ''' <remarks></remarks>
    Friend Sub DrawPrincessPantsFrontSSInseam(ByVal DartPt1 As Point2d, ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal dKneeLine As Double)
        ' SeamWidth and HemAllowance are used only by the wrap-leg hem boxes at the end of this
        ' routine.
        Dim SeamWidth As Double
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                SeamWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                SeamWidth = udtSetting.SeamAll
        End Select
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        ' MidFlarePt keeps the hem height from before any flare rotation moves Ss; the godet-style
        ' hem arcs at the end use it.
        MidFlarePt.X = Ss.X
        MidFlarePt.Y = Ss.Y
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    ' Side-seam lines go on layer 109 in colLSFront and inseam lines on layer 108
                    ' in colLFront, so the layer and colour are switched before each seam.
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)

                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call AddLineBP(dpP0, Inseam)
                Case Is = 1
                    ' Gathered 1
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    ' Most branches here compute the knee height as FSideWaist.Y - KneeDepth +
                    ' SsDrop instead of taking dKneeLine. Style 5 uses dKneeLine for its flare
                    ' pivots.
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, Inseam)
                Case Is = 3
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    Call AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    Call AddLineBP(Inseam, dpP1)
                Case Is = 4
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(dpP0, Ss)
                    Else
                        Call AddLineBP(dpP0, Ss)
                    End If
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call AddLineBP(dpP0, Inseam)
                Case Is = 5
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        Call AddLineBP(dpP0, Ss)
                    Else
                        Call AddArcBP(dpP0, dpP1, Ss)
                    End If
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call AddLineBP(dpP0, Inseam)
                    Else
                        Call AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Short princess leg: a straight inseam from (FCrotchExt, FCrotchPt.Y) to Inseam, with
            ' the gusset mark placed along it with Locate.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            Call AddLineBP(dpP0, Inseam)
            If udtStyle.PantGusset = True Then
                Call Locate(dpP0, Inseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(FCrotchPt)
            End If
        End If
        ' The hem is split at DartPt1.X. The layer-109 hem runs from Ss to the dart X and the
        ' layer-108 hem from the dart X to Inseam.
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2, 5
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                Call DrawHemline(Ss, dpP0)
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                Call DrawHemline(Inseam, dpP0)
            Case Is = 4
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                ' Finish code 2 gives plain lines. Otherwise each side gets a hemline and, with
                ' seams on, an allowance box whose dart-side edge is SeamAll beyond DartPt1.X.
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(Ss, dpP0)
                Else
                    Call DrawHemline(Ss, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = DartPt1.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X + udtSetting.SeamAll
                        dpP1.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        If udtStyleText.LStyle <> "Side Placket" Then
                            dpP0.X = Ss.X - SeamWidth
                            dpP0.Y = Ss.Y
                            dpP1.X = Ss.X - SeamWidth
                            dpP1.Y = Ss.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = DartPt1.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Ss.X - SeamWidth
                        dpP1.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(dpP0, Inseam) 'draws the hemline
                Else
                    Call DrawHemline(dpP0, Inseam)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = DartPt1.X - udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = DartPt1.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                ' gdFHemline is the full width from Ss to Inseam, across both sides of the dart
                ' line.
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case Is = 3
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                ' Godet-style hems are two arcs that meet at the dart X at the unflared hem
                ' height. Each bows through a point 1 from the dart line on its own side.
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X - 1
                dpP1.Y = MidFlarePt.Y
                Call AddArcBP(Ss, dpP1, dpP0)
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X + 1
                dpP1.Y = MidFlarePt.Y
                Call AddArcBP(dpP0, dpP1, Inseam)
        End Select
    End Sub

    ''' <summary>
    '''  Draws a Princess Pant Back Leg on the Pants Pattern
    ''' </summary>
    ''' <param name="DartPt1">Location of the Lengthwise Stitch</param>
    ''' <param name="BSideHip">Hipline on the Sideseam Back</param>
    ''' <param name="BSideWaist">Waistline on the Sideseam Back</param>
    ''' <param name="BCrotchExt">Back Crotchline</param>
    ''' <param name="BCrotchPt">Point where the Inseam meets the Crotchline</param>
    ''' <param name="BGrain">Back Grain</param>
    ''' <param name="BHem">Back Hem</param>
    ''' <param name="Ss">Location of the Sideseam at the Hem</param>
    ''' <param name="Inseam">Location of the Inseam at the Hem</param>
    ''' <param name="dKneeLine">Distance from the bottom of the Sideseam to the Knee</param>
    ''' <remarks></remarks>
    Friend Sub DrawPrincessPantsBackSSInseam(ByRef DartPt1 As Point2d, ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d, ByRef BCrotchExt As Double, ByRef BCrotchPt As Point2d, ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal dKneeLine As Double)
        Dim SeamWidth As Double
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                ' The back placket width here is ButtonWidth + 0.375 + SeamAll, so 0.75 + 0.375 +
                ' 0.625 = 1.75.
                SeamWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
            Case Else
                SeamWidth = udtSetting.SeamAll
        End Select
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        MidFlarePt.X = Ss.X
        MidFlarePt.Y = Ss.Y
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    ' Back side-seam lines go on layer 113 in colLSBack and inseam lines on layer
                    ' 112 in colLBack.
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    Call AddLineBP(Inseam, BCrotchPt)
                    If udtStyle.PantGusset = True Then
                        Call Locate(BCrotchPt, Inseam, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                Case Is = 1
                    ' Gathered 1
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    'KneeLine Back Leg
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call AddArcBP(dpP0, dpP1, BCrotchPt)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP0, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(Inseam, dpP1)
                Case Is = 3
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    Call LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    Call AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(BCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    Call LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    Call AddLineBP(dpP0, Inseam)
                Case Is = 4
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(dpP0, Ss)
                    Else
                        Call AddLineBP(dpP0, Ss)
                    End If
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(BCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    Call AddLineBP(Inseam, dpP2)
                Case Is = 5
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    Call LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        Call AddLineBP(dpP0, Ss)
                    Else
                        Call AddArcBP(dpP0, dpP1, Ss)
                    End If
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call AddArcBP(dpP0, dpP1, BCrotchPt)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(BCrotchPt, dpP1, dpP0, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(BCrotchPt)
                    End If
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    Call LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call AddLineBP(dpP0, Inseam)
                    Else
                        Call AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Call AddLineBP(Inseam, BCrotchPt)
        End If
        ' The hem is split at DartPt1.X as on the front, with every offset mirrored.
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2, 5
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                Call DrawHemline(Ss, dpP0)
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                Call DrawHemline(dpP0, Inseam)
            Case Is = 4
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(Ss, dpP0)
                Else
                    Call DrawHemline(Ss, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = DartPt1.X - udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        If udtStyleText.LStyle <> "Side Placket" Then
                            dpP0.X = Ss.X + SeamWidth
                            dpP0.Y = Ss.Y
                            dpP1.X = Ss.X + SeamWidth
                            dpP1.Y = Ss.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = DartPt1.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Ss.X + SeamWidth
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(dpP0, Inseam)
                Else
                    Call DrawHemline(dpP0, Inseam)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = DartPt1.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X + udtSetting.SeamAll
                        dpP1.Y = Ss.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = DartPt1.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                ' gdBHemline spans the full back hem, across both sides of the dart line.
                gdBHemline = LINELENGTH(Ss, Inseam)
            Case Is = 3
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X + 1
                dpP1.Y = MidFlarePt.Y
                Call AddArcBP(Ss, dpP1, dpP0)
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X - 1
                dpP1.Y = MidFlarePt.Y
                Call AddArcBP(dpP0, dpP1, Inseam)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a Boyfriend Pant Front Leg on the Pants Pattern
    ''' </summary>
    ''' <param name="FSideHip">Coordinate of the Hip on the FSideseam</param>
    ''' <param name="FSideWaist">Coordinate of the Waist on the FSideseam</param>
    ''' <param name="FCrotchExt">Coordinate of the Crotch Point</param>
    ''' <param name="FCrotchPt">Point where the Inseam will stop</param>
    ''' <param name="FHem">The Hem</param>
    ''' <param name="Ss">Sdeseam Hem Point</param>
    ''' <param name="Inseam">Inseam Hem Point</param>
    ''' <remarks></remarks>
    Friend Sub DrawBoyfriendPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim KneeLine As Double

        ' Short legs get a straight side seam from FSideHip itself, with no 1 + HipShape drop. It
        ' is left out for No Ss Boyfriend and replaced by markings for Side Placket. Then one
        ' crotch-to-hem arc is drawn.
        If udtSetting.PantsFinLength < (udtSetting.KneeDepth - gdCrotchDepth) Then
            'Pants are not long enough to go over the knee.
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, Ss)
                Else
                    AddLineBP(FSideHip, Ss)
                End If
            End If
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call AddArcBP(dpP0, dpP1, Inseam)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(dpP0, dpP1, Inseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(FCrotchPt)
            End If
        Else
            'Pants are long enouf to get over the knee
            KneeLine = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, Ss)
                Else
                    AddLineBP(FSideHip, Ss)
                End If
            End If
            Dim FKneeInseam As Point2d
            ' The knee height is KneeDepth below the waist, raised by SsDrop. The knee inseam
            ' point is FHem from the hem side point, the hem's own width, so the inseam runs
            ' parallel to the side seam from the knee down. Example: Ss.X -10 and FHem 8 put it at
            ' X -2.
            FKneeInseam.X = Ss.X + FHem
            FKneeInseam.Y = KneeLine
            dpP1.X = FKneeInseam.X
            dpP1.Y = KneeLine + 0.25
            Call AddArcBP(FCrotchPt, dpP1, FKneeInseam)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(FCrotchPt, dpP1, FKneeInseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(FCrotchPt)
            End If
            Call AddLineBP(FKneeInseam, Inseam)
        End If
        ' Seated figures get no hemline, and gdFHemline keeps its previous value.
        If udtMeas.SeatedFigure = False Then
            DrawHemline(Ss, Inseam)
            gdFHemline = LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Draws a Boyfriend Pant Back Leg on the Pants Pattern
    ''' </summary>
    ''' <param name="BSideHip">Coordinate of the Hip on the BSideseam</param>
    ''' <param name="BSideWaist">Coordinate of the Waist on the BSideseam</param>
    ''' <param name="BCrotchPt">Point where the Inseam will stop</param>
    ''' <param name="BHem">The Hem</param>
    ''' <param name="Ss">Sdeseam Hem Point</param>
    ''' <param name="Inseam">Inseam Hem Point</param>
    ''' <remarks></remarks>
    Friend Sub DrawBoyfriendPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal BSideWaist As Point2d, ByVal BCrotchPt As Point2d, ByVal BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim KneeLine As Double

        If udtSetting.PantsFinLength < (udtSetting.KneeDepth - gdCrotchDepth) Then
            'Pants not long enouf to go over the knee.
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(BSideHip, Ss)
                Else
                    AddLineBP(BSideHip, Ss)
                End If
            End If
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call AddArcBP(Inseam, dpP1, BCrotchPt)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(BCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(BCrotchPt)
            End If
        Else
            'Pants are long enouf to go over the knee.
            KneeLine = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(BSideHip, Ss)
                Else
                    AddLineBP(BSideHip, Ss)
                End If
            End If
            Dim BKneeInseam As Point2d
            ' The back knee inseam point is BHem toward the smaller X from Ss, mirroring the
            ' front.
            BKneeInseam.X = Ss.X - BHem
            BKneeInseam.Y = KneeLine
            dpP1.X = BKneeInseam.X
            dpP1.Y = KneeLine + 0.25
            Call AddArcBP(BKneeInseam, dpP1, BCrotchPt)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(BCrotchPt, dpP1, BKneeInseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(BCrotchPt)
            End If
            Call AddLineBP(Inseam, BKneeInseam)
        End If
        If udtMeas.SeatedFigure = False Then
            DrawHemline(Ss, Inseam)
            gdBHemline = LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Draws the Pleated Pant on the Pants Pattern
    ''' </summary>
    ''' <param name="FSideHip">Hip</param>
    ''' <param name="FSideHipNew">New Side Hip</param>
    ''' <param name="FSideWaist">Waistline</param>
    ''' <param name="FCrotchExt">Crotch Extension on the Inseam Side</param>
    ''' <param name="FCrotchPt">Crotch Point on the Inseam</param>
    ''' <param name="FGrain">The Grain Distance</param>
    ''' <param name="FHem">Width of the Hem</param>
    ''' <param name="Ss">Bottom of the Sideseam</param>
    ''' <param name="Inseam">Bottom of the Inseam</param>
    ''' <remarks></remarks>
    Friend Sub DrawPleatedPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideHipNew As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        ' FSideHipNew supplies the side seam's start, while the knee and hem points are still
        ' computed from FSideHip. Ss and Inseam are ByVal, so flare rotations here change only
        ' local copies and the caller's hem points stay where they were.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    'Tapered 2
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 1
                    ' Gathered 1 
                    FGrain = FGrain - udtSetting.PantHemMove
                    ' Reducing the local FGrain by PantHemMove shifts the knee points by the hem
                    ' shift, as in DrawPantsFrontSSInseam.
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, Ss)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, Inseam)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 3
                    'Kick Flared 3
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)
                Case Is = 4
                    'Wrap Pants 4
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                    If udtStyleText.PantsHemline = "Godets" Then
                        'Godets
                        Call Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        Call FilledCircleMarking(dpP1)
                    End If
                Case Is = 5
                    'Kick Flared 
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' Style 5 here does not rotate the hem points. It curves each knee-to-hem seam
                    ' straight to the existing Ss or Inseam, with a 0.25 bow.
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    Call AddArcBP(dpP0, dpP1, Ss)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        Call FilledCircleMarking(P0)
                        Call CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    Call AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' Short pleated legs: the side seam from the lowered FSideHipNew point, and the inseam
            ' as one arc from FCrotchPt that bows through a point 0.25 above Inseam.
            dpP0.X = FSideHipNew.X
            dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
            Call AddLineBP(dpP0, Ss)
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call AddArcBP(FCrotchPt, dpP1, Inseam)
            If udtStyle.PantGusset = True Then
                Call LocatePtArc(FCrotchPt, dpP1, Inseam, gdGussetLength / 2, P0)
                Call FilledCircleMarking(P0)
                Call CircleMarking(FCrotchPt)
            End If
        End If
        If udtStyleText.PantsHemline = "Godets" Then
            Call LocateMid(Ss, Inseam, P0)
            dpP1.X = P0.X
            dpP1.Y = P0.Y + udtSetting.GodetHeight
            Call DrawPleatCenter(dpP1, P0)
            dpP0.X = P0.X + udtSetting.SeamAll
            dpP0.Y = P0.Y
            Call DrawPleatCenter(dpP0, dpP1)
            dpP0.X = P0.X - udtSetting.SeamAll
            dpP0.Y = P0.Y
            Call DrawPleatCenter(dpP0, dpP1)
            Call FilledCircleMarking(dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Draws a stirrup strap below the front hem: a short bent tab at each hem corner, joined by an
    ''' arc that rises toward the knee. All parameters are ByVal, so none of the caller's points
    ''' move.
    ''' </summary>
    Friend Sub StirrupsFront(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal FKneeInseam As Point2d, ByVal FKneeSs As Point2d)
        Dim InseamIntA As Point2d
        Dim InseamIntB As Point2d
        Dim StirrupBCenter As Point2d
        Dim StirrupA As Point2d
        Dim StirrupB As Point2d

        ' StirrupBCenter is 5/8 from the hem centre toward the knee centre and becomes the high
        ' point of the strap arc.
        LocateMid(Inseam, Ss, MidHem)
        LocateMid(FKneeInseam, FKneeSs, MidKnee)
        Call Locate(MidHem, MidKnee, 5 / 8, StirrupBCenter)
        ' A distance of -2 from Inseam toward the knee puts InseamIntA 2 beyond the hem.
        ' InseamIntB starts 1 back toward Inseam and is turned about InseamIntA by gdRAngle, which
        ' makes a tab 1 long.
        Call Locate(Inseam, FKneeInseam, -2.0#, InseamIntA)
        Call Locate(InseamIntA, Inseam, 1.0#, InseamIntB)
        Call LinePt(InseamIntA, InseamIntB, 1.0#, gdRAngle, InseamIntB)
        Call AddLineBP(Inseam, InseamIntA)
        Call AddLineBP(InseamIntA, InseamIntB)
        ' The same tab is built at the side seam, turned by -gdRAngle, the opposite way to the
        ' inseam tab.
        Call Locate(Ss, FKneeSs, -2.0#, StirrupA)
        Call Locate(StirrupA, Ss, 1.0#, StirrupB)
        Call LinePt(StirrupA, StirrupB, 1.0#, -gdRAngle, StirrupB)
        Call AddLineBP(Ss, StirrupA)
        Call AddLineBP(StirrupA, StirrupB)
        ' An arc from the inseam tab end, through StirrupBCenter, to the side tab end closes the
        ' strap.
        Call AddArcBP(InseamIntB, StirrupBCenter, StirrupB)
    End Sub

    ''' <summary>
    ''' Back stirrup: the same construction as StirrupsFront with both gdRAngle turns reversed,
    ''' because the back piece is mirrored.
    ''' </summary>
    Friend Sub StirrupsBack(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BKneeInseam As Point2d, ByVal BKneeSs As Point2d)
        Dim InseamIntA As Point2d
        Dim InseamIntB As Point2d
        Dim StirrupBCenter As Point2d
        Dim StirrupA As Point2d
        Dim StirrupB As Point2d

        LocateMid(Inseam, Ss, MidHem)
        LocateMid(BKneeInseam, BKneeSs, MidKnee)
        Call Locate(MidHem, MidKnee, 5 / 8, StirrupBCenter)
        Call Locate(Inseam, BKneeInseam, -2.0#, InseamIntA)
        Call Locate(InseamIntA, Inseam, 1.0#, InseamIntB)
        Call LinePt(InseamIntA, InseamIntB, 1.0#, -gdRAngle, InseamIntB)
        Call AddLineBP(Inseam, InseamIntA)
        Call AddLineBP(InseamIntA, InseamIntB)
        Call Locate(Ss, BKneeSs, -2.0#, StirrupA)
        Call Locate(StirrupA, Ss, 1.0#, StirrupB)
        Call LinePt(StirrupA, StirrupB, 1.0#, gdRAngle, StirrupB)
        Call AddLineBP(Ss, StirrupA)
        Call AddLineBP(StirrupA, StirrupB)
        Call AddArcBP(InseamIntB, StirrupBCenter, StirrupB)
    End Sub

    ''' <summary>
    ''' Draws a Rolled Cuff
    ''' </summary>
    ''' <param name="LeftTop">Left Top Point</param>
    ''' <param name="LeftBot">Left Bottom Point</param>
    ''' <param name="RightTop">Right Top Point</param>
    ''' <param name="RightBot">Right Bottom Point</param>
    ''' <remarks></remarks>
    Friend Sub RolledCuff(ByVal LeftTop As Point2d, ByVal LeftBot As Point2d, ByVal RightTop As Point2d, ByVal RightBot As Point2d)
        'Draw a section of Sleeve as a cuff
        Dim Width As Double
        ' Garment type 6 uses the pant cuff width; every other type uses the sleeve cuff width, so
        ' the routine serves sleeves as well.
        If giGarmentType = 6 Then
            Width = udtSetting.PantCuffWidth
        Else
            Width = udtSetting.SleeveCuffWidth
        End If
        ' P0 is Width up the left seam from LeftBot. CalcAngle measures its angle against a
        ' horizontal through LeftBot, and LinePt turns P0 about LeftBot by twice that angle, which
        ' gives the left fold corner P1 at Width from LeftBot.
        Call Locate(LeftBot, LeftTop, Width, P0)
        dpP1.X = dpP0.X - Width
        dpP1.Y = LeftBot.Y
        dAngle = CalcAngle(LeftBot, P0, dpP1)
        Call LinePt(LeftBot, P0, Width, dAngle * 2, P1)
        Call AddLineBP(LeftBot, P1)
        ' A line from LeftBot to P1 and a line from P1 to the point Width below it on LeftBot's X
        ' form the first turn-up edge.
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - Width
        Call AddLineBP(dpP0, P1)
        ' Convertible cuffs stop at one Width below P1. Every other cuff adds another band down to
        ' 2 × Width below P1.
        If udtStyleText.LStyle <> "Convertible" Then
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - Width
            dpP1.X = P1.X
            dpP1.Y = P1.Y - Width * 2
            Call AddLineBP(dpP0, dpP1)
        End If
        Call Locate(RightBot, RightTop, Width, P0)
        dpP1.X = dpP0.X - Width
        dpP1.Y = RightBot.Y
        dAngle = CalcAngle(RightBot, P0, dpP1)
        Call LinePt(RightBot, P0, Width, dAngle * 2, P2)
        ' P2 takes P1's height so the fold line P1–P2 is level even when the two seams slope
        ' differently.
        P2.Y = P1.Y
        Call AddLineBP(RightBot, P2)
        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - Width
        Call AddLineBP(dpP0, P2)
        ' Fold lines are drawn from top to bottom: P1–P2, then Width below P1 (a plain line for
        ' Convertible, a hemline otherwise), then 2 × Width below for the other cuffs. The
        ' original hem, LeftBot–RightBot, is drawn last.
        Call DrawHemline(P1, P2)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - Width
        dpP1.X = RightBot.X
        dpP1.Y = P2.Y - Width
        If udtStyleText.LStyle = "Convertible" Then
            Call AddLineBP(dpP0, dpP1)
        Else
            Call DrawHemline(dpP0, dpP1)
        End If
        If udtStyleText.LStyle <> "Convertible" Then
            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - Width
            dpP1.X = P2.X
            dpP1.Y = P2.Y - Width * 2
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = P1.X
            dpP0.Y = P1.Y - Width * 2
            dpP1.X = P2.X
            dpP1.Y = P2.Y - Width * 2
            Call AddLineBP(dpP0, dpP1)
        End If
        Call DrawHemline(LeftBot, RightBot)
    End Sub

    ''' <summary>
    ''' Straight-leg version of RolledCuff. The fold corners sit 1/8 outside each hem end, one Width
    ''' down, with no angle calculation. Example: Width 1.5 and LeftBot (0, -30) give P1 (-0.125,
    ''' -31.5) and bands at -33 and -34.5.
    ''' </summary>
    Friend Sub StraightLegRolledCuff(ByVal LeftTop As Point2d, ByVal LeftBot As Point2d, ByVal RightBot As Point2d)
        'Draw a section of Sleeve as a cuff
        Dim Width As Double
        If giGarmentType = 6 Then
            Width = udtSetting.PantCuffWidth
        Else
            Width = udtSetting.SleeveCuffWidth
        End If
        Call Locate(LeftBot, LeftTop, Width, P0)
        P1.X = LeftBot.X - 1 / 8
        P1.Y = LeftBot.Y - Width
        Call AddLineBP(LeftBot, P1)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - Width
        Call AddLineBP(dpP0, P1)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - Width
        dpP1.X = P1.X
        dpP1.Y = P1.Y - Width * 2
        Call AddLineBP(dpP0, dpP1)
        P2.X = RightBot.X + 1 / 8
        P2.Y = RightBot.Y - Width
        Call AddLineBP(RightBot, P2)
        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - Width
        Call AddLineBP(dpP0, P2)
        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - Width
        dpP1.X = P2.X
        dpP1.Y = P2.Y - Width * 2
        Call AddLineBP(dpP0, dpP1)
        Call DrawHemline(P1, P2)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - Width
        dpP1.X = RightBot.X
        dpP1.Y = P2.Y - Width
        Call DrawHemline(dpP0, dpP1)
        dpP0.X = P1.X
        dpP0.Y = P1.Y - Width * 2
        dpP1.X = P2.X
        dpP1.Y = P2.Y - Width * 2
        Call AddLineBP(dpP0, dpP1)
        Call DrawHemline(LeftBot, RightBot)
    End Sub

    ''' <summary>
    ''' Raises the front waist by a fixed 2.5. Each waist end gets a point 2.5 along its seam,
    ''' turned about the waist point by twice the CalcAngle result. The two points are joined as the
    ''' new top edge, and the first waist dart is carried up to it.
    ''' </summary>
    Friend Sub DrawPantsFrontHighWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, ByVal CfWaistPt As Point2d, ByVal RightBot As Point2d, ByVal FSideWaist As Point2d, ByVal LeftBot As Point2d)
        Dim dExtend As Double
        dExtend = 2.5
        Call Locate(FSideWaist, LeftBot, dExtend, P0)
        dpP1.X = dpP0.X - dExtend
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        Call LinePt(FSideWaist, P0, dExtend, dAngle * 2, P1)
        ' No Ss Boyfriend has no side seam, so the side extension line is left out; the top edge
        ' still starts from P1.
        If udtStyleText.LStyle <> "No Ss Boyfriend" Then
            AddLineBP(FSideWaist, P1)
        End If
        Call Locate(CfWaistPt, RightBot, dExtend, P0)
        dpP1.X = dpP0.X - dExtend
        dpP1.Y = CfWaistPt.Y
        dAngle = CalcAngle(CfWaistPt, P0, dpP1)
        Call LinePt(CfWaistPt, P0, dExtend, dAngle * 2, P2)
        AddLineBP(CfWaistPt, P2)
        AddLineBP(P1, P2)
        ' find dart location
        P0 = LocateMid1(RDart1, LDart1)
        ' The dart centre is the midpoint of the dart legs. FindInt crosses the new top edge P1–P2
        ' with the vertical through that midpoint, which gives DartPt1. Both legs, and the centre
        ' line from LFDartLength below CfWaistPt, are then drawn up to it.
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        dpP1.X = P0.X
        dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength
        Call FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    ''' <summary>
    ''' Back version of the raised waist with the same fixed 2.5 extension, built from LeftTop and
    ''' RightTop. No Ss Boyfriend leaves out the right-hand extension line here.
    ''' </summary>
    Friend Sub DrawPantsBackHighWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, ByVal RightTop As Point2d, ByVal RightBot As Point2d, ByVal LeftTop As Point2d, ByVal LeftBot As Point2d)
        Dim NewWaistbandWidth As Double
        NewWaistbandWidth = 2.5
        Call Locate(LeftTop, LeftBot, NewWaistbandWidth, P0)
        dpP1.X = dpP0.X - NewWaistbandWidth
        dpP1.Y = LeftTop.Y
        dAngle = CalcAngle(LeftTop, P0, dpP1)
        Call LinePt(LeftTop, P0, NewWaistbandWidth, dAngle * 2, P1)
        AddLineBP(LeftTop, P1)
        Call Locate(RightTop, RightBot, NewWaistbandWidth, P0)
        dpP1.X = dpP0.X - NewWaistbandWidth
        dpP1.Y = RightTop.Y
        dAngle = CalcAngle(RightTop, P0, dpP1)
        Call LinePt(RightTop, P0, NewWaistbandWidth, dAngle * 2, P2)
        If udtStyleText.LStyle <> "No Ss Boyfriend" Then
            AddLineBP(RightTop, P2)
        End If
        AddLineBP(P1, P2)
        ' find dart location
        P0 = LocateMid1(RDart1, LDart1)
        ' The dart centre line uses LBDartLength below the module field CbWaistPt, which holds the
        ' value last handed to GetPantDimensions, so a Slack length routine must have run first.
        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        Call FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)
    End Sub

    ''' <summary>
    ''' Draws the princess front hem allowance boxes, one on each layer, and only when seams are on.
    ''' Each box's dart-side edge is SeamAll from DartPt1.X, and its corner at the far end sits 1
    ''' beyond Inseam.X or 1 before Ss.X.
    ''' </summary>
    Friend Sub DrawPrincessPantsFrontHemline(ByVal DartPt1 As Point2d, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        Dim ExSsIntA As Point2d
        Dim ExInsteamIntA As Point2d
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        If udtSetting.SeamAll > 0 Then
            ExSsIntA.X = DartPt1.X - udtSetting.SeamAll
            ExSsIntA.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            ExInsteamIntA.X = Inseam.X + 1
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
        End If
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        If udtSetting.SeamAll > 0 Then
            ExInsteamIntA.X = DartPt1.X + udtSetting.SeamAll
            ExInsteamIntA.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
            ExSsIntA.X = Ss.X - 1
            ' ExSsIntA.Y still holds Ss.Y - HemAllowance from the first box, so both boxes have
            ' the same depth.
            ExSsIntA.Y = ExSsIntA.Y
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
        End If
    End Sub

    ''' <summary>
    ''' Back princess hem boxes, mirrored: the dart-side edges swap sides of DartPt1, and the end
    ''' corners are 1 on the other side of Inseam and Ss.
    ''' </summary>
    Friend Sub DrawPrincessPantsBackHemline(ByVal DartPt1 As Point2d, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        Dim ExSsIntA As Point2d
        Dim ExInsteamIntA As Point2d
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        If udtSetting.SeamAll > 0 Then
            ExSsIntA.X = DartPt1.X + udtSetting.SeamAll
            ExSsIntA.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            ExInsteamIntA.X = Inseam.X - 1
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
        End If
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        If udtSetting.SeamAll > 0 Then
            ExInsteamIntA.X = DartPt1.X - udtSetting.SeamAll
            ExInsteamIntA.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
            ExSsIntA.X = Ss.X + 1
            ExSsIntA.Y = ExSsIntA.Y
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
        End If
    End Sub

    ''' <summary>
    ''' Draws a front waist facing WaistbandWidth deep, built like the raised waist, and carries
    ''' one, two or three waist darts to it according to udtStyle.NumFWaistDarts.
    ''' </summary>
    Friend Sub DrawPantsFrontFacedWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, ByVal RDart2 As Point2d, ByVal LDart2 As Point2d, ByVal RDart3 As Point2d, ByVal LDart3 As Point2d, ByVal CfWaistPt As Point2d, ByVal RightBot As Point2d, ByVal FSideWaist As Point2d, ByVal LeftBot As Point2d)
        Dim NewWaistbandWidth As Double
        NewWaistbandWidth = udtSetting.WaistbandWidth
        Call Locate(FSideWaist, LeftBot, NewWaistbandWidth, P0)
        dpP1.X = dpP0.X - NewWaistbandWidth
        dpP1.Y = FSideWaist.Y
        dAngle = CalcAngle(FSideWaist, P0, dpP1)
        Call LinePt(FSideWaist, P0, NewWaistbandWidth, dAngle * 2, P1)
        If udtStyleText.LStyle <> "No Ss Boyfriend" Then
            AddLineBP(FSideWaist, P1)
        End If
        Call Locate(CfWaistPt, RightBot, NewWaistbandWidth, P0)
        dpP1.X = dpP0.X - NewWaistbandWidth
        dpP1.Y = CfWaistPt.Y
        dAngle = CalcAngle(CfWaistPt, P0, dpP1)
        Call LinePt(CfWaistPt, P0, NewWaistbandWidth, dAngle * 2, P2)
        AddLineBP(CfWaistPt, P2)
        AddLineBP(P1, P2)
        ' find dart location
        If udtStyle.NumFWaistDarts > 0 Then
            ' The first dart meets the facing edge where the vertical through its centre crosses
            ' P1–P2. It is drawn only when there is at least one dart.
            P0 = LocateMid1(RDart1, LDart1)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + udtSetting.LFDartLength
            Call FindInt(P1, P2, P0, dpP0, DartPt1)
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, DartPt1)
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            DrawDartLeg(dpP0, DartPt1)
        End If
        ' what about two waist darts 
        If udtStyle.NumFWaistDarts = 2 Then
            ' Extra darts end at CfWaistPt.Y + WaistbandWidth, a fixed height measured from the
            ' centre-front waist. A centre line runs from LFDartLength below the waist up to that
            ' point.
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(dpP0, dpP1)
        End If
        ' what about three waist darts 
        If udtStyle.NumFWaistDarts = 3 Then
            ' With three darts, the second and third both get their legs, and the centre line is
            ' drawn from the third dart's midpoint.
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(LDart2, dpP0)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            dpP1.X = P0.X
            dpP1.Y = CfWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' Back waist facing built as in DrawPantsFrontFacedWaist, using WaistbandWidth. Darts 2 and 3
    ''' follow udtStyle.NumBWaistDarts.
    ''' </summary>
    Friend Sub DrawPantsBackFacedWaist(ByVal RDart1 As Point2d, ByVal LDart1 As Point2d, ByVal RDart2 As Point2d, ByVal LDart2 As Point2d, ByVal RDart3 As Point2d, ByVal LDart3 As Point2d, ByVal RightTop As Point2d, ByVal RightBot As Point2d, ByVal LeftTop As Point2d, ByVal LeftBot As Point2d)
        Dim NewWaistbandWidth As Double
        NewWaistbandWidth = udtSetting.WaistbandWidth
        Call Locate(LeftTop, LeftBot, NewWaistbandWidth, P0)
        dpP1.X = dpP0.X - NewWaistbandWidth
        dpP1.Y = LeftTop.Y
        dAngle = CalcAngle(LeftTop, P0, dpP1)
        Call LinePt(LeftTop, P0, NewWaistbandWidth, dAngle * 2, P1)
        AddLineBP(LeftTop, P1)
        Call Locate(RightTop, RightBot, NewWaistbandWidth, P0)
        dpP1.X = dpP0.X - NewWaistbandWidth
        dpP1.Y = RightTop.Y
        dAngle = CalcAngle(RightTop, P0, dpP1)
        Call LinePt(RightTop, P0, NewWaistbandWidth, dAngle * 2, P2)
        If udtStyleText.LStyle <> "No Ss Boyfriend" Then
            AddLineBP(RightTop, P2)
        End If
        AddLineBP(P1, P2)
        ' find dart location
        P0 = LocateMid1(RDart1, LDart1)
        ' Unlike the front, the first back dart is drawn with no dart-count test, and its centre
        ' line is measured from the module field CbWaistPt.
        dpP0.X = P0.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        dpP1.X = P0.X
        dpP1.Y = CbWaistPt.Y + udtSetting.LBDartLength
        Call FindInt(P1, P2, P0, dpP0, DartPt1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
        DrawDartLeg(dpP0, DartPt1)
        If udtStyle.NumBWaistDarts = 2 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(LDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(dpP0, dpP1)
        End If
        If udtStyle.NumBWaistDarts = 3 Then
            LocateMid(RDart2, LDart2, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(RDart2, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(LDart2, dpP0)
            LocateMid(RDart3, LDart3, P0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(RDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(LDart3, dpP0)
            dpP0.X = P0.X
            dpP0.Y = CbWaistPt.Y - udtSetting.LBDartLength
            dpP1.X = P0.X
            dpP1.Y = CbWaistPt.Y + NewWaistbandWidth
            DrawDartLeg(dpP0, dpP1)
        End If
    End Sub

    ''' <summary>
    ''' If it is a body suit, then put the body suit front sideseam at where the front hipline is supposed to be.  This will
    ''' always be above the front waistline, because the hipline is at the fullest part of the pant.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub BodysuitFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim KneeMid As Point2d
        ' Front geometry comes from the hip alone. HipCir 40 gives FHip 10, FCrotchExt 3.33 and
        ' FGrain 6.67, which is the mean of the other two.
        FHip = udtMeas.HipCir / 4
        FCrotchExt = FHip / 3
        FGrain = (FHip + FCrotchExt) / 2
        ' Crotch adds the crotch ease to the crotch depth, and FHem is half the hem circumference.
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        FHem = udtSetting.PantHemCir / 2
        ' Coordinates here are measured from Y 0 down: the knee line is at -KneeDepth and the
        ' crotch at -Crotch.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            'Inseam is longer than down to the Knee
            dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            ' KneeMid is the centre of the knee line, whose ends lie KneeCir beyond half the hem
            ' on either side of the grain.
            LocateMid(dpP0, dpP1, KneeMid)
            dpP0.X = KneeMid.X
            dpP0.Y = -35
            ' The hem centre lies straight below KneeMid, with the point at Y -35 as the
            ' direction, at PantsFinLength - (KneeDepth - Crotch). Example: PantsFinLength 28,
            ' KneeDepth 22 and Crotch 10.5 give 16.5 below the knee. Inseam and Ss are then placed
            ' half a hem on either side of it.
            Call Locate(KneeMid, dpP0, udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            Inseam.X = P0.X + FHem / 2
            Inseam.Y = P0.Y
            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y
            dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            ' gdPantSsLength is the distance from the knee side point to Ss. The short branch
            ' below leaves it unchanged.
            gdPantSsLength = LINELENGTH(dpP0, Ss)
        Else
            'Inseam is smaller than down to the Knee
            dpP0.X = FCrotchExt
            dpP0.Y = -Crotch
            dpP1.X = -(FHip - FGrain - FHem / 2)
            dpP1.Y = -udtSetting.KneeDepth + 1 / 4
            dpP2.X = -(FHip - FGrain - FHem / 2)
            dpP2.Y = -udtSetting.KneeDepth
            ' Short legs: Inseam is PantsFinLength along the arc from the crotch extension,
            ' through a point 1/4 above the knee, toward the knee. Ss is then FHem toward the
            ' smaller X.
            Call LocatePtArc(dpP0, dpP1, dpP2, udtSetting.PantsFinLength, Inseam)

            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y

        End If
    End Sub

    ''' <summary>
    ''' If it's a body suit, then make the body suit back sideseam  longer than the front sideseam.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub BodysuitBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        Dim KneeMid As Point2d
        ' BCrotchExt is a third of BHip plus 3/4. In BGrain, gdBodyWidth cancels and leaves (BHip
        ' / 3 + BHip) / 2, which is two-thirds of BHip. Example: BHip 10 gives BCrotchExt 4.08 and
        ' BGrain 6.67.
        BHip = udtMeas.HipCir / 4
        BCrotchExt = BHip / 3 + 3 / 4
        BGrain = (gdBodyWidth + BHip / 3 - (gdBodyWidth - BHip)) / 2
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        BHem = udtSetting.PantHemCir / 2
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            'Inseam is longer than down to the knee
            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            LocateMid(dpP0, dpP1, KneeMid)
            dpP0.X = KneeMid.X
            dpP0.Y = -35
            Call Locate(KneeMid, dpP0, udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            ' The back is mirrored: Inseam is half a hem toward the smaller X of the centre and Ss
            ' is BHem beyond it. gdPantSsLength is not set anywhere in this routine.
            Inseam.X = P0.X - BHem / 2
            Inseam.Y = P0.Y
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        Else
            'Inseam is smaller than down to the knee.
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - BHip + BGrain + BHem / 2)
            dpP1.Y = -udtSetting.KneeDepth + 1 / 4
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2)
            dpP2.Y = -udtSetting.KneeDepth
            ' Short back legs run PantsFinLength along the arc from the back crotch point at
            ' -(gdBodyWidth + BCrotchExt), with Ss BHem to the larger-X side.
            Call LocatePtArc(dpP0, dpP1, dpP2, udtSetting.PantsFinLength, Inseam)
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        End If

    End Sub


    ''' <summary>
    ''' Draws a Split Slack Front Leg on the Pants Pattern
    ''' </summary>
    ''' <param name="FSideHip">Hipline on the Sideseam Front</param>
    ''' <param name="FSideWaist">Waistline on the Sideseam Front</param>
    ''' <param name="FCrotchPt">Point where the Inseam meets the Crotchline</param>
    ''' <param name="FGrain">Front Grain</param>
    ''' <param name="FHem">Front Hem</param>
    ''' <param name="Ss">Location of the Sideseam at the Hem</param>
    ''' <param name="Inseam">Location of the Inseam at the Hem</param>
    ''' <param name="ShortsSS">Location of the Sideseam at the Shorts Hem</param>
    ''' <param name="ShortsInseam">Location of the Inseam at the Shorts Hem</param>
    ''' <remarks></remarks>
    Friend Sub DrawPantsSplitFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal ShortsSS As Point2d, ByVal ShortsInseam As Point2d)
        Dim KneeSs As Point2d
        Dim KneeInseam As Point2d
        Dim SeamWidth As Double
        ' GetFrontKneeLine is given the hem points along with KneeSs and KneeInseam, which the
        ' branches below read as the knee points.
        GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, KneeSs, KneeInseam)
        ' The placket width is computed for every style but used only by the wrap Side Placket
        ' branch. ButtonWidth 0.75 and SeamAll 0.625 give 2.5.
        SeamWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll

        ' Every branch draws only the part of the leg below the shorts hem, from ShortsSS and
        ' ShortsInseam down to the long-leg hem.
        Select Case udtStyle.PantLegStyle
            Case Is = 2
                ' A circular cut stops the side seam FrontHemDepth above Ss, where the cut begins.
                If udtStyle.PantsHemline = 13 Then
                    'Circular cut
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    AddLineBP(ShortsSS, P1)
                Else
                    AddLineBP(ShortsSS, Ss)
                End If
                AddLineBP(ShortsInseam, Inseam)
            Case Is = 1
                ' Y falls toward the hem. A knee point above the shorts hem means the shorts
                ' already end below the knee, so the seams run straight. Otherwise they bend at
                ' the knee, with the inseam arcing from the shorts hem to the knee through a 0.25
                ' bow.
                If KneeInseam.Y > ShortsInseam.Y Then
                    AddLineBP(ShortsSS, Ss)
                    AddLineBP(ShortsInseam, Inseam)
                Else
                    AddLineBP(ShortsSS, KneeSs)
                    If udtStyle.PantsHemline = 13 Then
                        'Circular cut
                        Call Locate(Ss, KneeSs, udtSetting.FrontHemDepth, P1)
                        AddLineBP(KneeSs, P1)
                    Else
                        AddLineBP(KneeSs, Ss)
                    End If
                    dpP1.X = KneeInseam.X
                    dpP1.Y = KneeInseam.Y + 0.25
                    AddArcBP(ShortsInseam, dpP1, KneeInseam)
                    AddLineBP(KneeInseam, Inseam)
                End If
            Case Is = 3
                'Godets
                dAngle = INCHtoRAD(Ss, KneeSs, udtSetting.PantFlare / 2)
                ' Style 3 flare: both hem points are turned about their knee points by half of
                ' PantFlare each, in opposite senses, before anything is drawn. Ss and Inseam are
                ' ByRef, so the caller sees the flared points.
                LegLength = LINELENGTH(Ss, KneeSs)
                Call LinePt(KneeSs, Ss, LegLength, -dAngle, Ss)
                dAngle = INCHtoRAD(Inseam, KneeInseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(Inseam, KneeInseam)
                Call LinePt(KneeInseam, Inseam, LegLength, dAngle, Inseam)
                If KneeInseam.Y > ShortsInseam.Y Then
                    AddLineBP(ShortsInseam, Inseam)
                    AddLineBP(ShortsSS, Ss)
                Else
                    AddLineBP(ShortsSS, KneeSs)
                    AddLineBP(KneeSs, Ss)
                    dpP1.X = KneeInseam.X
                    dpP1.Y = KneeInseam.Y + 0.25
                    AddArcBP(ShortsInseam, dpP1, KneeInseam)
                    AddLineBP(Inseam, KneeInseam)
                End If
            Case Is = 4
                ' Wrap legs hang straight: the hem X values are forced to the shorts X so that
                ' both seams are vertical.
                Ss.X = ShortsSS.X
                Inseam.X = ShortsInseam.X
                If udtStyle.PantsHemline = 13 Then
                    'Circular cut
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    AddLineBP(ShortsSS, P1)
                Else
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(ShortsSS, Ss)
                    Else
                        AddLineBP(ShortsSS, Ss)
                    End If
                End If
                ' Side Placket adds an outer edge SeamWidth to the side of the seam, markings
                ' halfway between, and a top line. The bottom line at Ss is drawn only for a
                ' seated figure. Example: SeamWidth 2.5 puts the markings 1.25 out.
                If udtStyleText.LStyle = "Side Placket" Then
                    dpP0.X = ShortsSS.X - SeamWidth
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = Ss.X - SeamWidth
                    dpP1.Y = Ss.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = ShortsSS.X - SeamWidth / 2
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = Ss.Y
                    DrawMarkings(dpP0, dpP1)
                    dpP1.X = ShortsSS.X - SeamWidth
                    dpP1.Y = ShortsSS.Y
                    AddLineBP(ShortsSS, dpP1)
                    dpP1.X = Ss.X - SeamWidth
                    dpP1.Y = Ss.Y
                    If udtMeas.SeatedFigure Then
                        AddLineBP(Ss, dpP1)
                    End If
                End If
                AddLineBP(ShortsInseam, Inseam)
            Case Is = 5
                'Kick Flare
                dAngle = INCHtoRAD(KneeSs, Ss, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(KneeSs, Ss)
                Call LinePt(KneeSs, Ss, LegLength, -dAngle, Ss)
                dAngle = INCHtoRAD(KneeInseam, Inseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(KneeInseam, Inseam)
                Call LinePt(KneeInseam, Inseam, LegLength, dAngle, Inseam)
                If KneeInseam.Y > ShortsInseam.Y Then
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    ' Seams that are nearly vertical, with X equal to one decimal, get a line
                    ' instead of an arc.
                    If Math.Round(ShortsSS.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(ShortsSS, Ss)
                    Else
                        AddArcBP(ShortsSS, dpP1, Ss)
                    End If
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(ShortsInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(ShortsInseam, Inseam)
                    Else
                        AddArcBP(ShortsInseam, dpP1, Inseam)
                    End If
                Else
                    AddLineBP(ShortsSS, KneeSs)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(KneeSs.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(KneeSs, Ss)
                    Else
                        AddArcBP(KneeSs, dpP1, Ss)
                    End If
                    dpP1.X = KneeInseam.X
                    dpP1.Y = KneeInseam.Y + 0.25
                    AddArcBP(ShortsInseam, dpP1, KneeInseam)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(KneeInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(KneeInseam, Inseam)
                    Else
                        AddArcBP(KneeInseam, dpP1, Inseam)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws a Slack Back Leg on the Pants Pattern when it is to be Split into a Pant and a Short
    ''' </summary>
    ''' <param name="BSideHip">Hipline on the Sideseam Back</param>
    ''' <param name="BSideWaist">Waistline on the Sideseam Back</param>
    ''' <param name="BCrotchPt">Point where the Inseam meets the Crotchline</param>
    ''' <param name="BGrain">Back Grain</param>
    ''' <param name="BHem">Back Hem</param>
    ''' <param name="Ss">Location of the Sideseam at the Hem</param>
    ''' <param name="Inseam">Location of the Inseam at the Hem</param>
    ''' <param name="ShortsSS">Location of the Sideseam at the Shorts Hem</param>
    ''' <param name="ShortsInseam">Location of the Inseam at the Shorts Hem</param>
    ''' <remarks></remarks>
    Friend Sub DrawPantsSplitBackSSInseam(ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d, ByRef BCrotchPt As Point2d, ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal ShortsSS As Point2d, ByVal ShortsInseam As Point2d)
        Dim KneeSs As Point2d
        Dim KneeInseam As Point2d
        Dim SeamWidth As Double

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, KneeSs, KneeInseam)
        ' The back placket width uses one button width: 0.75 + 0.375 + 0.625 = 1.75 for the same
        ' values as the front.
        SeamWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        Select Case udtStyle.PantLegStyle
            Case Is = 2
                If udtStyle.PantsHemline = 13 Then
                    'Circular cut
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    AddLineBP(ShortsSS, P1)
                Else
                    AddLineBP(ShortsSS, Ss)
                End If
                AddLineBP(Inseam, ShortsInseam)
            Case Is = 1
                If KneeInseam.Y > ShortsInseam.Y Then
                    AddLineBP(ShortsSS, Ss)
                    AddLineBP(ShortsInseam, Inseam)
                Else
                    AddLineBP(ShortsSS, KneeSs)
                    If udtStyle.PantsHemline = 13 Then
                        'Circular cut
                        Call Locate(Ss, KneeSs, udtSetting.FrontHemDepth, P1)
                        AddLineBP(KneeSs, P1)
                    Else
                        AddLineBP(KneeSs, Ss)
                    End If
                    dpP1.X = KneeInseam.X
                    dpP1.Y = KneeInseam.Y + 0.25
                    AddArcBP(KneeInseam, dpP1, ShortsInseam)
                    AddLineBP(Inseam, KneeInseam)
                End If
            Case Is = 3
                'Godets
                dAngle = INCHtoRAD(KneeSs, Ss, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(KneeSs, Ss)
                ' Back flare turns the side seam by +dAngle and the inseam by -dAngle, the reverse
                ' of the front.
                Call LinePt(KneeSs, Ss, LegLength, dAngle, Ss)
                dAngle = INCHtoRAD(KneeInseam, Inseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(KneeInseam, Inseam)
                Call LinePt(KneeInseam, Inseam, LegLength, -dAngle, Inseam)
                If KneeInseam.Y > ShortsInseam.Y Then
                    AddLineBP(ShortsSS, Ss)
                    AddLineBP(ShortsInseam, Inseam)
                Else
                    AddLineBP(ShortsSS, KneeSs)
                    AddLineBP(KneeSs, Ss)
                    dpP1.X = KneeInseam.X
                    dpP1.Y = KneeInseam.Y + 0.25
                    AddArcBP(ShortsInseam, dpP1, KneeInseam)
                    AddLineBP(KneeInseam, Inseam)
                End If
            Case Is = 4
                Ss.X = ShortsSS.X
                Inseam.X = ShortsInseam.X
                If udtStyle.PantsHemline = 13 Then
                    'Circular cut
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(ShortsSS, P1)
                    Else
                        AddLineBP(ShortsSS, P1)
                    End If
                Else
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(ShortsSS, Ss)
                    Else
                        AddLineBP(ShortsSS, Ss)
                    End If
                End If
                If udtStyleText.LStyle = "Side Placket" Then
                    dpP0.X = ShortsSS.X + SeamWidth
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = Ss.X + SeamWidth
                    dpP1.Y = Ss.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = ShortsSS.X + SeamWidth / 2
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = Ss.Y
                    DrawMarkings(dpP0, dpP1)
                    dpP1.X = ShortsSS.X + SeamWidth
                    dpP1.Y = ShortsSS.Y
                    AddLineBP(ShortsSS, dpP1)
                    dpP1.X = Ss.X + SeamWidth
                    dpP1.Y = Ss.Y
                    If udtMeas.SeatedFigure Then
                        AddLineBP(Ss, dpP1)
                    End If
                End If
                ' The wrap back adds an arc from the shorts inseam point down to knee height on
                ' the same X, bowing through a point 0.25 above the knee. The straight line to the
                ' hem follows.
                dpP1.X = ShortsInseam.X
                dpP1.Y = KneeInseam.Y + 0.25
                dpP2.X = ShortsInseam.X
                dpP2.Y = KneeInseam.Y
                AddArcBP(ShortsInseam, dpP1, dpP2)
                AddLineBP(Inseam, ShortsInseam)
            Case Is = 5
                'Kick Flare
                dAngle = INCHtoRAD(KneeSs, Ss, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(KneeSs, Ss)
                Call LinePt(KneeSs, Ss, LegLength, dAngle, Ss)
                dAngle = INCHtoRAD(KneeInseam, Inseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(KneeInseam, Inseam)
                Call LinePt(KneeInseam, Inseam, LegLength, -dAngle, Inseam)
                If KneeInseam.Y > ShortsInseam.Y Then
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(ShortsSS.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(ShortsSS, Ss)
                    Else
                        AddArcBP(ShortsSS, dpP1, Ss)
                    End If
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(ShortsInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(ShortsInseam, Inseam)
                    Else
                        AddArcBP(ShortsInseam, dpP1, Inseam)
                    End If
                Else
                    AddLineBP(ShortsSS, KneeSs)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(KneeSs.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(KneeSs, Ss)
                    Else
                        AddArcBP(KneeSs, dpP1, Ss)
                    End If
                    dpP1.X = KneeInseam.X
                    dpP1.Y = KneeInseam.Y + 0.25
                    AddArcBP(ShortsInseam, dpP1, KneeInseam)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(KneeInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(KneeInseam, Inseam)
                    Else
                        AddArcBP(KneeInseam, dpP1, Inseam)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the Pant Hem Allowance on the Intersection of the Inseam and the Hemline
    ''' </summary>
    ''' <param name="Ss">Sdeseam Hem Point</param>
    ''' <param name="Inseam">Inseam Hem Point</param>
    ''' <param name="FSideHip">Point on the Hipline on the FSideseam</param>
    ''' <remarks></remarks>

    Friend Sub DrawPantFrontHemAllowance(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal FSideHip As Point2d)
        Dim ExSsIntA As Point2d
        Dim ExInsteamIntA As Point2d
        ' This routine declares its own dAngle, so the module-level field is left untouched.
        Dim dAngle As Double
        Dim dSeamWidth As Double
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                ' The front placket width here counts two seam allowances. ButtonWidth 0.75 and
                ' SeamAll 0.625 give 3.125.
                dSeamWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll * 2
            Case Else
                dSeamWidth = udtSetting.SeamAll
        End Select
        ' Seated Side Placket gets a plain box HemWidth deep. Its side edge is dSeamWidth outside
        ' Ss and its inseam edge SeamAll outside Inseam, and a hemline runs across the placket at
        ' the hem.
        If udtMeas.SeatedFigure And udtStyleText.LStyle = "Side Placket" Then
            'Seated
            ExSsIntA.X = Ss.X - dSeamWidth
            ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            ExInsteamIntA.X = Inseam.X + udtSetting.SeamAll
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = ExSsIntA.X
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            dpP0.X = Ss.X - dSeamWidth
            dpP0.Y = Ss.Y
            DrawHemline(dpP0, Ss)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
        Else
            'Not Seated
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' P0 is HemWidth up the seam-allowance line toward the lowered hip point. Turning it
            ' about the hem end by twice its angle to the horizontal gives the side corner, whose
            ' depth is then forced to HemWidth below Ss.
            Call Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            ' A vertical seam gives P0.X equal to dpP0.X, and the corner is then placed straight
            ' HemWidth below the hem end.
            If P0.X - dpP0.X = 0 Then
                'Can't use the formula so do it manually.
                ExSsIntA.X = dpP0.X
                ExSsIntA.Y = dpP0.Y - udtSetting.HemWidth
            Else
                dAngle = CalcAngle(dpP0, P0, dpP1)
                Call LinePt(dpP0, P0, udtSetting.HemWidth, dAngle * 2, ExSsIntA)
                ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            End If
            ' Styles without a side seam get no side edge on the box.
            If udtStyleText.LStyle <> "No Sideseam" And udtStyleText.LStyle <> "No Ss Boyfriend" Then
                dpP0.X = Ss.X - udtSetting.SeamAll
                dpP0.Y = Ss.Y
                DrawHemlineSeam(dpP0, ExSsIntA)
            End If
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            'there is the same problem with the hem allowance as there is on the sleeve pattern, 
            'when things overlap
            dpP1.X = FCrotchExt + 3 / 4 - udtSetting.SeamAll
            ' FCrotchExt and FCrotchPt here are the module fields, not parameters, so they hold
            ' whatever the last GetPantDimensions call left in them.
            dpP1.Y = FCrotchPt.Y - FCrotchExt
            Call Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y

            If P0.X - dpP0.X = 0 Then
                'Can't use the formula so do it manually.
                ExInsteamIntA.X = dpP0.X
                ExInsteamIntA.Y = dpP0.Y - udtSetting.HemWidth
            Else
                dAngle = CalcAngle(dpP0, P0, dpP1)
                Call LinePt(dpP0, P0, udtSetting.HemWidth, dAngle * 2, ExInsteamIntA)
            End If
            ' The inseam corner is finally placed 1 past Inseam at the side corner's depth, so the
            ' bottom line of the box is level.
            ExInsteamIntA.X = Inseam.X + 1
            ExInsteamIntA.Y = ExSsIntA.Y
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
        End If
    End Sub


    ''' <summary>
    ''' Draws the Pant Hem Allowance on the Intersection of the Inseam and the Hemline
    ''' </summary>
    ''' <param name="Ss">Sdeseam Hem Point</param>
    ''' <param name="Inseam">Inseam Hem Point</param>
    ''' <param name="BSideHip">Point on the Hipline on the BSideseam</param>
    ''' <remarks></remarks>

    Friend Sub DrawPantBackHemAllowance(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BSideHip As Point2d)
        Dim ExSsIntA As Point2d
        Dim ExInsteamIntA As Point2d
        Dim dAllowance As Double
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                ' The back placket width is ButtonWidth + 0.375 + 2 × SeamAll, for example 0.75 +
                ' 0.375 + 1.25 = 2.375.
                dAllowance = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll * 2
            Case Else
                dAllowance = udtSetting.SeamAll
        End Select

        If udtMeas.SeatedFigure And udtStyleText.LStyle = "Side Placket" Then
            'Seated
            ExSsIntA.X = Ss.X + dAllowance
            ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            ExInsteamIntA.X = Inseam.X - udtSetting.SeamAll
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = ExSsIntA.X
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            ' The seated hemline covers only the placket part, from dAllowance - SeamAll beyond Ss
            ' back to Ss.
            dpP0.X = Ss.X + (dAllowance - udtSetting.SeamAll)
            dpP0.Y = Ss.Y
            DrawHemline(dpP0, Ss)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
        Else
            'Not Seated
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Call Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            If P0.X - dpP0.X = 0 Then
                'Can't use the formula so do it manually.
                ExSsIntA.X = dpP0.X
                ExSsIntA.Y = dpP0.Y - udtSetting.HemWidth
            Else
                ' Unlike the front routine, this one writes the module-level dAngle.
                dAngle = CalcAngle(dpP0, P0, dpP1)
                Call LinePt(dpP0, P0, udtSetting.HemWidth, dAngle * 2, ExSsIntA)
                ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            End If
            If udtStyleText.LStyle <> "No Sideseam" And udtStyleText.LStyle <> "No Ss Boyfriend" Then
                dpP0.X = Ss.X + udtSetting.SeamAll
                dpP0.Y = Ss.Y
                DrawHemlineSeam(dpP0, ExSsIntA)
            End If
            ' The inseam corner is 1 beyond Inseam toward the smaller X, at the side corner's
            ' depth, so the box bottom is level.
            ExInsteamIntA.X = Inseam.X - 1
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
        End If
    End Sub

    ''' <summary>
    '''  Draws the Gusset on the Pants Pattern
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub PantGusset()
        'This is an Isoceles Triangle
        Dim BLeg As Point2d
        Dim dLen As Double
        Dim dSeam As Double
        ' The gusset size comes from the crotch length. CrotchLength 24 gives dLen 6 for the
        ' centre line and dSeam 3, so the two arcs bow out 1.5 on either side at height 3.
        dLen = udtMeas.CrotchLength / 4
        dSeam = dLen / 2
        gActiveCAD.SetLayer(-1, LAYLSSBACK)
        gActiveCAD.SetColor(-1, colLSSBack)
        'Left Leg
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dLen
        dpP2.X = -(dSeam / 2)
        dpP2.Y = dSeam
        BLeg.X = (dSeam / 2)
        BLeg.Y = dSeam
        Call AddArcBP(dpP0, dpP2, dpP1) 'Left Leg Gusset
        Call AddArcBP(dpP0, BLeg, dpP1) 'Right Leg Gusset
        ' gActiveCAD.Last picks up the handle of the last entity added, the right-leg arc, so only
        ' that arc is flagged with SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetDoNotCopyXData(glEHandle0)
        End If
        ' gdGussetLength is the left arc's length. The leg routines mark half of it along their
        ' crotch curves, so this piece must be drawn before them for the marks to match.
        gdGussetLength = LENGTHOFARC(dpP0, dpP2, dpP1)
        'To help with pencil marking it.
        Call CircleMarking(dpP2)
        ' Open circles mark the two arc bulges, and filled circles mark the two points where the
        ' arcs meet.
        Call CircleMarking(BLeg)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(LAYLSSBACK, colLSSBack, True)
        End If
        ' The label goes at (-0.5, 2), and SeparatePieces is given (5, 10) for the gusset layer.
        dpP0.X = -1 / 2
        dpP0.Y = 2
        gsPieceName = "Gusset"
        Call DrawText(dpP0, LAYLSSBACK)
        dpP0.X = 5
        dpP0.Y = 10
        Call SeparatePieces(LAYLSSBACK, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a fixed crotch gusset whose size does not depend on any measurement. Two vertical
    ''' sides 5 tall stand at X 0 and X 10, and each pair of ends meets at a point at X 5, so the
    ''' six-sided outline passes through (5, 7.5) and (5, -2.5).
    ''' </summary>
    Friend Sub CrotchGusset()
        'Entire pattern piece

        'This is an Isoceles Triangle
        Dim dWith As Double
        Dim dHeight As Double
        dHeight = 5
        dWith = 10
        gActiveCAD.SetLayer(-1, 200)
        gActiveCAD.SetColor(-1, colBlock1)
        'TriPoints
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHeight
        Call AddLineBP(dpP0, dpP1)  'Top Line
        ' Filled marks go at the ends of the left vertical side; the right side gets the same
        ' marks below.
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        dpP0.X = dWith / 2
        dpP0.Y = dHeight + dHeight / 2
        dpP1.X = 0
        dpP1.Y = dHeight
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWith / 2
        dpP1.Y = -(dHeight / 2)
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = dWith
        dpP0.Y = 0
        dpP1.X = dWith
        dpP1.Y = dHeight
        Call AddLineBP(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        dpP0.X = dWith / 2
        dpP0.Y = dHeight + dHeight / 2
        dpP1.X = dWith
        dpP1.Y = dHeight
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = dWith
        dpP0.Y = 0
        dpP1.X = dWith / 2
        dpP1.Y = -(dHeight / 2)
        Call AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(200, colBlock1, True)
        End If
        dpP0.X = 2
        dpP0.Y = 2
        gsPieceName = "Crotch Gusset"
        Call DrawText(dpP0, 200)
        dpP0.X = 10
        dpP0.Y = 18
        Call SeparatePieces(200, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a leg gusset triangle 5 wide at the base, with its apex half the knee depth above the
    ''' base centre. KneeDepth 22 gives a height of 11.
    ''' </summary>
    Friend Sub PantLegGusset()
        Dim dLen As Double
        Dim dSeam As Double
        dLen = udtSetting.KneeDepth / 2
        dSeam = 5
        gActiveCAD.SetLayer(-1, 201)
        gActiveCAD.SetColor(-1, colBlock2)
        'Left Leg
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dSeam
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1) 'Bottom Line
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        'start Left Side Gusset
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dSeam / 2
        dpP1.Y = dLen
        Call AddLineBP(dpP0, dpP1)
        'Right Side Gusset
        dpP0.X = dSeam
        dpP0.Y = 0
        dpP1.X = dSeam / 2
        dpP1.Y = dLen
        Call AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(201, colBlock2, False)
        End If
        dpP0.X = 1
        dpP0.Y = 2
        gsPieceName = "Leg Gusset"
        Call DrawText(dpP0, 201)
        ' SeparatePieces is given (12, 30) for layer 201 after the label is placed at (1, 2).
        dpP0.X = 12
        dpP0.Y = 30
        Call SeparatePieces(201, dpP0)
    End Sub


End Module
