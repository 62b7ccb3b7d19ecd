' Drafts front and back pant pieces for three slack styles (pegged top, wrap-around and straight
' darted yoke) as lines and arcs on CAD layer 108 for the front and 112 for the back. Each routine
' first reloads the shared module-level points through GetPantDimensions, then gets the leg length
' and knee-line points, and then reshapes those same shared variables in place while it draws.
' Because of that, a routine relies only on the points it has just reloaded, and the order of
' steps inside a routine matters. The finished measurements go into global gd* fields. Seams are
' added only when SeamAll is positive, and the back pieces are finally moved apart with
' SeparatePieces. Errors in the front routines and in WrapPantsFront go to GeneralError with the
' method name, while errors in the two back routines reach the caller.
Partial Module modSlackStyles

#Region "Pegged Top"

    ''' <summary>
    ''' Pegs the front by swinging the upper leg about two pivots on the knee line by dAngle. The
    ''' side-seam points turn about SsPivotPt, and the centre-front and crotch points turn about
    ''' INPivotPt in the opposite direction. The knee, leg and hem lines stay where
    ''' SlackFrontPantLength and GetFrontKneeLine put them.
    ''' </summary>
    Friend Sub PegTopPantFront()
        Try

            ' The layer and colour chosen here must match the 108 and colLFront passed to
            ' AddSeams, so that the seam allowance is built on the geometry drawn by this routine.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' This call must come first, because later steps overwrite FSideWaist, CfWaistPt,
            ' FMidHip and P0 in place and expect fresh values.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                              FMidHip, BMidHip, FSideHip, BSideHip,
                              FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                              FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'Slack Styles begin measures from the SS Waist
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Knee-line height: knee depth below the side waist, raised by SsDrop. For example, a
            ' side waist Y of 0, KneeDepth 22 and SsDrop 0.5 give y = -21.5. It is used only as
            ' the height of the curve control at the knee.
            Dim y As Double = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            gdFWaistLength = FWaist
            'INPivot side seam at knee line
            INPivotPt.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
            INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            SsPivotPt.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
            SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' dpP0 to dpP1 is the vertical line X = 0 from the centre-front waist down to crotch
            ' level, and P0 lies on the crotch level 0.25 inside FCrotchExt. FindInt is given
            ' these two lines.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = FCrotchPt.Y

            P0.X = FCrotchExt - 0.25
            P0.Y = FCrotchPt.Y

            FindInt(dpP0, dpP1, FCrotchPt, P0, CrotchInt)

            ' FMidHip and MidCrotch are rebuilt as midpoints toward CrotchInt. FMidHip is then
            ' shifted in Y by a third of HipDepth, so a HipDepth of 9 moves it by 3.
            LocateMid(dpP1, CrotchInt, FMidHip)
            LocateMid(FCrotchPt, CrotchInt, MidCrotch)

            'Dart crotch 1/3 below midcrotch point
            FMidHip.Y = FMidHip.Y + udtSetting.HipDepth / 3

            'Calculate angle at Original Side Seam
            dpP0.X = FSideHip.X + FGrain
            ' Vertical line along the grainline from hip level to 2 past the hem. INCHtoRAD turns
            ' it into the peg angle that every later swing uses.
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            dAngle = INCHtoRAD(dpP1, dpP0, 4)

            ' swing SS waist upwards until at hemline with original sideseam 
            LegLength = LINELENGTH(SsPivotPt, FSideWaist)
            ' LegLength keeps the side waist at the same distance from the pivot. LinePt writes
            ' the swung point back into FSideWaist, so the waist arc and the side-seam line both
            ' use the pegged position.
            LinePt(SsPivotPt, FSideWaist, LegLength, dAngle, FSideWaist)

            'swing CF Waist to hemline using Original side seam
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            LegLength = LINELENGTH(INPivotPt, dpP0)
            ' The centre-front waist swings about the inseam pivot with the opposite sign. The
            ' result replaces CfWaistPt, which the waist arc, the CF line, the label and
            ' CutOnFlyFront read later.
            LinePt(INPivotPt, dpP0, LegLength, -dAngle, CfWaistPt)

            'Curve Front Waist
            dpP0.X = CfWaistPt.X - 0.25
            ' Control point 0.25 toward -X and 0.05 above the new CF waist, giving a shallow waist
            ' curve to the swung side waist.
            dpP0.Y = CfWaistPt.Y + 0.05
            AddArcBP(CfWaistPt, dpP0, FSideWaist)

            'swing FMidHip line to hemline with original side seam
            LegLength = LINELENGTH(INPivotPt, FMidHip)
            ' FMidHip gets the same swing as CfWaistPt, so the centre-front line keeps its length
            ' and only tilts.
            LinePt(INPivotPt, FMidHip, LegLength, -dAngle, FMidHip)

            ' With closure 9 the centre-front line is replaced by markings, and a cut-on fly is
            ' added at the end. Every other closure gets a plain line.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            'Swing Corner to Mid Hemline
            LegLength = LINELENGTH(P0, FMidHip)

            'swing Point P0 or Xray Line Intersection up to Mid Hemline
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            ' The crotch extension point swings like the other centre points, and P0 is
            ' overwritten with the result. The crotch curve and the inseam curve both start from
            ' this new P0.
            LegLength = LINELENGTH(INPivotPt, dpP0)
            LinePt(INPivotPt, dpP0, LegLength, -dAngle, P0)

            'smooth inseams
            P1.X = P0.X - 0.25
            ' The control point sits 0.25 toward -X and 0.1 above P0. The crotch length is this
            ' arc plus the straight CF segment, both measured after the swing.
            P1.Y = P0.Y + 0.1
            AddArcBP(FMidHip, P1, P0)
            gdFCrotchLength = LENGTHOFARC(FMidHip, P1, P0) + LINELENGTH(CfWaistPt, FMidHip)

            'Curve P0 to knee line
            dpP1.X = InseamAtKnee.X
            ' The curve runs from the swung crotch point down to the knee-line inseam point, with
            ' its control held 0.25 above the knee height y.
            dpP1.Y = y + 0.25
            AddArcBP(P0, dpP1, InseamAtKnee)

            'Front knee line
            DrawKneeline(InseamAtKnee, SsAtKnee)
            ' Knee width is the straight distance between the two knee-line points that
            ' GetFrontKneeLine supplied.
            gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

            ' The leg lines join the pegged side waist to the unswung knee and hem points, so the
            ' taper toward the hem is kept.
            AddLineBP(FSideWaist, SsAtKnee)
            AddLineBP(SsAtKnee, Ss)
            AddLineBP(Inseam, InseamAtKnee)

            ' The grainline is drawn at the unswung grainline X, from hip level to 2 beyond the
            ' side-seam hem point.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            'Front Stitchline
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add Seams
            If udtSetting.SeamAll > 0 Then
                ' The seam allowance covers only what is on layer 108, so it must come after all
                ' front geometry is drawn.
                AddSeams(108, colLFront, True)
            End If

            ' The label goes at half the side-hip X, LFDartLength + 1 below the centre-front
            ' waist.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' The current method name is passed so GeneralError can show which draft failed.
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the pegged front for the back. The pivot sides are swapped, with INPivotPt toward -X
    ''' and SsPivotPt toward +X, and every swing uses the opposite sign to the front. P0 is reused
    ''' first as a hip point and then as the swung centre-back waist.
    ''' </summary>
    Friend Sub PegTopPantBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                          FMidHip, BMidHip, FSideHip, BSideHip,
                          FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                          FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Slack Styles begin measures from the SS Waist
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        gdBWaistLength = BWaist

        'INPivot side seam at knee line
        INPivotPt.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        ' For example, BSideHip.X 12, BGrain 4, BHem 9 and KneeCir 0.5 give INPivotPt.X = 3 and
        ' SsPivotPt.X = 13, both at knee-line height.
        INPivotPt.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        SsPivotPt.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
        SsPivotPt.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ' dpP1 lies 0.25 toward +X along the crotch level, and dpP2 and P0 lie on the centre-back
        ' X at hip level, P0 being 0.25 lower. FindInt is given the crotch line and the
        ' centre-back line.
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        dpP2.X = CbWaistPt.X
        dpP2.Y = BSideHip.Y

        P0.X = CbWaistPt.X
        P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)

        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        ' MidCrotch is moved toward BCrotchPt by a third of their X gap. For example, BCrotchPt.X
        ' -6 and CrotchInt.X 0 give a midpoint of -3, which then becomes -5.
        MidCrotch.X = MidCrotch.X + ((BCrotchPt.X - CrotchInt.X) / 3)

        'Calculate angle at Original Side Seam
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        ' The peg angle is taken from the back grainline in the same way as on the front.
        dAngle = INCHtoRAD(dpP1, dpP0, 4)

        ' swing SS waist upwards until at hemline with original sideseam 
        LegLength = LINELENGTH(SsPivotPt, BSideWaist)
        LinePt(SsPivotPt, BSideWaist, LegLength, -dAngle, BSideWaist)

        'swing CB waist down to hemline with original side seam
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y
        LegLength = LINELENGTH(INPivotPt, dpP0)
        ' The swung centre-back waist goes into P0, not CbWaistPt. From here on P0 is the waist
        ' end of the centre-back seam.
        LinePt(INPivotPt, dpP0, LegLength, dAngle, P0)

        'Curve waist to Back Side Waist
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y + 0.05
        ' Waist curve control point: 0.25 toward +X and 0.05 above the swung centre-back waist.
        AddArcBP(P0, dpP0, BSideWaist)

        'swing BMidHip line to hemline with original side seam
        LegLength = LINELENGTH(INPivotPt, BMidHip)
        ' BMidHip swings with the same angle as P0, so the centre-back line keeps its length.
        LinePt(INPivotPt, BMidHip, LegLength, dAngle, BMidHip)
        AddLineBP(P0, BMidHip)

        'Back crotch cubic
        LegLength = LINELENGTH(P0, BMidHip)

        'Swing BMidCrotch to Hemline
        LegLength = LINELENGTH(INPivotPt, MidCrotch)
        ' The mid-crotch point swings before the crotch arc is drawn through it.
        LinePt(INPivotPt, MidCrotch, LegLength, dAngle, MidCrotch)

        'Smooth Back crotch curve
        P1.X = MidCrotch.X + 0.25
        P1.Y = MidCrotch.Y
        ' Control point 0.25 toward +X of MidCrotch, on the same level.
        AddArcBP(MidCrotch, P1, BMidHip)
        LegLength = LENGTHOFARC(MidCrotch, P1, BMidHip) + LegLength

        'swing Back Crotch to Hemline
        LegLength = LINELENGTH(INPivotPt, BCrotchPt)
        ' The crotch point swings last, because the straight segment and the inseam curve both
        ' start from its new position.
        LinePt(INPivotPt, BCrotchPt, LegLength, dAngle, BCrotchPt)

        AddLineBP(BCrotchPt, MidCrotch)
        ' Back crotch length is the sum of three pieces: the centre-back line, the arc, and the
        ' straight run from the crotch point to MidCrotch.
        gdBCrotchLength = LINELENGTH(P0, BMidHip) + LENGTHOFARC(MidCrotch, P1, BMidHip) + LINELENGTH(BCrotchPt, MidCrotch)

        'curve back crotchpoint to inseam
        dpP1.X = InseamAtKnee.X
        dpP1.Y = InseamAtKnee.Y + 0.25
        ' The inseam curve runs from the swung crotch point to the knee, with its control 0.25
        ' above the knee-line inseam point.
        AddArcBP(BCrotchPt, dpP1, InseamAtKnee)

        'Insert SlackStyle legs
        AddLineBP(BSideWaist, SsAtKnee)
        AddLineBP(SsAtKnee, Ss)
        AddLineBP(InseamAtKnee, Inseam)

        DrawBackKneeline(InseamAtKnee, SsAtKnee)
        ' Back knee width is measured between the points GetBackKneeLine supplied.
        gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

        'Back Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Inseam Hemline
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        'Add seams
        If udtSetting.SeamAll > 0 Then
            ' The seam allowance is limited to layer 112 and the back colour.
            AddSeams(112, colLBack, True)
        End If

        ' Label X is 2 inside the negated body width. For example, gdBodyWidth 20 gives -18. The
        ' label sits 2 below the centre-back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        'Separate Sloper
        dpP0.X = -10
        ' Layer 112 is passed to SeparatePieces with the offset point (-10, 0).
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

#End Region

#Region "Wrap Around Pants"

    ''' <summary>
    ''' Drafts both wrap-around pieces in one call: the front on layer 108 first, then the back on
    ''' layer 112. FWaist, BWaist, FHip and BHip are local here, so the values GetWaist and GetHip
    ''' return stay within this routine.
    ''' </summary>
    Friend Sub WrapPantsFront()
        Dim FWaist As Double = 0.0, BWaist As Double = 0.0
        Dim FHip As Double = 0.0, BHip As Double = 0.0
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                              FMidHip, BMidHip, FSideHip, BSideHip,
                              FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                              FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'Wrap Around pant stops at Front ss legth FSideHip new sideseam slash point
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' FFacingPt keeps the front side-seam hem point. Only BFacingPt's Y is read later, and
            ' it too is the front side-seam hem height.
            Dim FFacingPt As Point2d
            FFacingPt.X = Ss.X
            FFacingPt.Y = Ss.Y

            Dim BFacingPt As Point2d
            BFacingPt.X = Inseam.X
            BFacingPt.Y = Ss.Y

            'Cancel translation
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Center back waist at 0
            FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
            FSideWaist.X = FSideHip.X

            AddLineBP(CfWaistPt, FSideWaist)
            ' The front waist length is the straight line to the widened side waist.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'Insert SlackStyle legs
            AddLineBP(FSideWaist, FSideHip)

            ' The crotch is a single arc through the unmodified FMidCrotch. Its length is kept in
            ' LegLength for the crotch total below.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' The front crotch total is the centre-front line plus the crotch arc.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Insert SlackStyle legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'Front Stitchline
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            'Front knee line
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' The knee line is drawn only if the finished length reaches past the knee. For
                ' example, KneeDepth 23 and crotch depth 10 give a threshold of 13, so a length of
                ' 12 gets no knee line.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' Grainline at the original grain offset from the widened side hip, down to 2 past the
            ' hem.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Add Seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The front label sits 5 toward +X of the widened side hip.
            dpP0.X = FSideHip.X + 5
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            ' Everything from here on is back geometry on layer 112.
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            ' This call recomputes Ss and Inseam for the back. Their Y values are then reset to
            ' the front hem height, so both pieces end at the same level.
            SlackBackPantLength(Ss, Inseam)
            GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The back side hip moves by half the back hip and is set negative. For example, an X
            ' of 11 or -11 with BHip 20 gives -1.
            BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
            BSideWaist.X = BSideHip.X

            Ss.Y = FFacingPt.Y
            Inseam.Y = BFacingPt.Y

            AddLineBP(CbWaistPt, BSideWaist)
            ' The back waist length is the straight line from the centre back to the moved side
            ' waist.
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            'Insert SlackStyle legs
            AddLineBP(BSideWaist, BSideHip)

            AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
            ' LegLength now holds the back crotch arc, which replaces the front arc value kept
            ' earlier.
            LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
            AddLineBP(BMidHip, CbWaistPt)

            ' The back crotch total is the centre-back line plus the back arc.
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

            DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

            'Inseam Hemline
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

            ' The back grainline is offset by BGrain toward -X from the moved side hip.
            dpP0.X = BSideHip.X - BGrain
            dpP0.Y = BSideHip.Y
            dpP1.X = BSideHip.X - BGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Back knee line
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' This uses the same finished-length threshold as the front knee line.
                DrawKneeline(SsAtKnee, InseamAtKnee)
                gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Add seams
            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If

            ' The back label sits 5 toward -X of the back side hip, at the front label's height.
            dpP0.X = BSideHip.X - 5
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Back"
            DrawText(dpP0, 112)

            ' Half the back crotch arc is added to each waist length. For example, an arc of 6
            ' adds 3 to each.
            gdFWaistLength = gdFWaistLength + LegLength / 2
            gdBWaistLength = gdBWaistLength + LegLength / 2

            'Separate Sloper
            dpP0.X = -(FHip * 2)
            dpP0.Y = 0
            SeparatePieces(112, dpP0)
            gdSloperXOffset = dpP0.X

        Catch ex As Exception
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

#End Region

#Region "Straight Darted Yoke"

    ''' <summary>
    ''' Drafts a front with a straight yoke. The waist drops by LYokeDepth, and P0 becomes the
    ''' centre-front yoke point. Everything below the yoke line is drafted from the usual slack
    ''' points.
    ''' </summary>
    Friend Sub StraightDartedYokePantFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                              FMidHip, BMidHip, FSideHip, BSideHip,
                              FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                              FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' dYokeWidth holds the yoke depth. It is used both as the drop at centre front and as
            ' the distance along the side curve.
            dYokeWidth = udtSetting.LYokeDepth

            'locate Yoke Dart Point
            P0.X = CfWaistPt.X
            P0.Y = CfWaistPt.Y - dYokeWidth

            'locate Yoke Waist Point
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' LocatePtArc finds the side-seam point along the waist-to-hip arc using the yoke
            ' depth. Its Y is then forced to the centre-front yoke level, so the yoke line is
            ' horizontal.
            LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeWidth, FSideWaist)
            FSideWaist.Y = P0.Y

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeWidth
            AddLineBP(dpP0, FSideWaist)
            ' The yoke line length is stored in gdFYokeLength.
            gdFYokeLength = LINELENGTH(dpP0, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' A straight side seam is drawn when the hip lies below a point 0.25 above the lowered
            ' side waist. For example, waist Y -3 and hip Y -8 give a line. Otherwise an arc
            ' through the control point is drawn.
            If FSideHip.Y < FSideWaist.Y + 0.25 Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If
            Call FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'Front knee line
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' The knee line appears only if the finished length reaches beyond the knee.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            'Front crotch
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(P0, FMidHip)
            gdFCrotchLength = LINELENGTH(P0, FMidHip) + LegLength

            'Insert SlackStyle legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'Front Stitchline
            Select Case udtStyle.PantsHemline
                ' Hemline 5 draws a rolled cuff. Leg style 2 uses a point below the hip and a
                ' point derived from the crotch extension, and leg styles 1 and 4 pass dpP0 from
                ' the knee-line level. Any other leg style under hemline 5 draws no hem here.
                Case 5
                    'Insert Rolled Cuff
                    Select Case udtStyle.PantLegStyle
                        Case 2
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            dpP1.X = FCrotchExt - 0.75
                            dpP1.Y = FCrotchPt.Y - FCrotchExt
                            RolledCuff(dpP0, Ss, dpP1, Inseam)

                        Case 1, 4
                            dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                            dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir
                            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                            StraightLegRolledCuff(dpP0, Ss, Inseam)

                    End Select
                Case Else
                    'Front Stitchline
                    DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End Select

            ' The crotch tuck is added only for a seated figure.
            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            ' Closure 9 adds the cut-on fly along the centre-front line.
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add Seams
            If udtSetting.SeamAll > 0 Then
                ' Seams are added on layer 108 after all front geometry is drawn.
                AddSeams(108, colLFront, True)
            End If

            ' The label is placed at half the side-hip X, 4 below the yoke point.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = P0.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' The method name is reported to GeneralError.
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the yoke front for the back. P0 is the centre-back yoke point, and the side waist is
    ''' moved along the side curve and then levelled to P0. The pieces are separated before
    ''' PantYokedWaistline is called.
    ''' </summary>
    Friend Sub StraightDartedYokePantBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                          FMidHip, BMidHip, FSideHip, BSideHip,
                          FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                          FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        dYokeWidth = udtSetting.LYokeDepth

        'locate Yoke Dart Point
        P0.X = CbWaistPt.X
        ' The centre back drops by the yoke depth.
        P0.Y = CbWaistPt.Y - dYokeWidth

        'locate Yoke Waist Point
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        LocatePtArc(BSideWaist, dpP1, BSideHip, dYokeWidth, BSideWaist)
        ' The side-waist Y is levelled to the centre-back yoke point, so the back yoke line is
        ' horizontal.
        BSideWaist.Y = P0.Y

        AddLineBP(P0, BSideWaist)
        gdBYokeLength = LINELENGTH(P0, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' This uses the same line-or-arc choice as the front, relative to the lowered back side
        ' waist.
        If BSideHip.Y < BSideWaist.Y + 0.25 Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideWaist, dpP1, BSideHip)
        End If
        Call FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'Grainline back
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        'Back knee line
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            ' DrawBackKneeline is used only when the finished length reaches beyond the knee.
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'Back crotch
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, P0)
        ' The back crotch length is measured from the yoke point P0, not from the original
        ' centre-back waist.
        gdBCrotchLength = LINELENGTH(P0, BMidHip) + LegLength

        'Insert SlackStyle legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        Select Case udtStyle.PantsHemline
            ' For the rolled cuff with leg style 2, dpP0 sits HipDepth + 1 below the already
            ' lowered side waist, and dpP1 is the unmodified back crotch point.
            Case 5
                'Insert Rolled Cuff
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4
                        ' The knee-level point on the -X side is the one passed to
                        ' StraightLegRolledCuff.
                        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select

            Case Else
                Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End Select

        'Add seams
        If udtSetting.SeamAll > 0 Then
            ' The seam allowance is added for layer 112 before the label and the separation.
            AddSeams(112, colLBack, True)
        End If

        ' The label sits at the negated body width plus 2, and 4 below the back yoke point.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = P0.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        'Separate Sloper
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
        Call PantYokedWaistline()

    End Sub

#End Region

End Module
