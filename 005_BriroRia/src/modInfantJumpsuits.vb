' Draws the pattern pieces of an infant jumpsuit into the active CAD drawing: a front bodice with
' button flap, a back bodice with a shoulder strap, front and back pant legs, and a footie body
' with its sole. Each piece is drawn as lines and arcs on its own layer and colour, given seam
' allowance when SeamAll is positive, labelled, then shifted with SeparatePieces. InfantOverall
' calls InfantOverallBack, which stores gdBackXOffset for InfantCoverallSlacksBack. The footie
' pieces are shifted by CfWaistPt, which only GetInfantPantDimensions fills in. All routines share
' the module-level points, with dpP0 and dpP1 reused as scratch endpoints for each segment.
Imports BriroRia.modLIBGlobals
Imports BriroRia.modInfantBottoms

Module modInfantJumpsuits
    ''' <summary>
    ''' Set from gActiveCAD.Last so the fold line is tagged only when a handle was found.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim CbNeckPt As Point2d
    Dim Ss, Inseam As Point2d
    Dim FWaist As Double  'front waistline length to side seam
    Dim FGrain As Double  'front grainline
    Dim BGrain As Double  'back grainline
    Dim FHem As Double  'front hem
    Dim BHem As Double  'back hem
    Dim FCrotchExt As Double  'front crotch extension
    Dim BCrotchExt As Double  'back crotch extension
    Dim FExtension, BExtension As Double  'length from waistline to bottom of skirt
    Dim FMidCrotch, BMidCrotch As Point2d 'centerback crotch points
    Dim FMidHip, BMidHip As Point2d 'center hip points
    Dim CfWaistPt, CbWaistPt As Point2d  'center waist point
    Dim BSideWaist, FSideHip, BSideHip As Point2d 'sidehips
    Dim CrotchPt, BCrotchPt As Point2d 'crotch points
    Dim CbWaist As Double
    Dim SideWaist As Point2d
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim Depth, BChest, Chest, FChest, FinLength As Double

    Dim FHip, BHip, BShHt As Double
    Dim BWaist As Double 'length from center to side at Waist
    Dim P0, P1, P2, P3, P4, P5, P6, P7 As Point2d  'point used for storage of intersection of radii

    Friend Sub InfantOverall()
        Try
            ' FChest and FHip are the side seam's x distances at chest and hip, used throughout
            ' the front and the ruffle.
            GetFrontChestHip(FChest, FHip)

            ' CInt rounds before halving: HipDepth 7 gives -3.5, but 6.5 rounds to 6 (banker's
            ' rounding) and gives -3.
            FinLength = -(CInt(udtSetting.HipDepth) / 2)
            ' Example: FWidth 10 and FChestWidth 1 give Chest 5.75, so the top edge ends at x =
            ' -5.25.
            Chest = ((udtMeas.FWidth / 2) - 0.25) + udtSetting.FChestWidth
            GetExtensions(FExtension, BExtension)

            gActiveCAD.SetLayer(-1, glLayer100)
            gActiveCAD.SetColor(-1, colUFront)

            Dim pnt1 As Point2d
            pnt1.X = 0
            pnt1.Y = udtMeas.Cf - 3
            ' Centre front is the x = 0 axis and the front is drawn leftward in negative x,
            ' starting 3 below the Cf height.
            DrawAlternateCenterFront(pnt1, FinLength, FExtension, 0, glLayer100, colUFront)

            dpP1.X = -(Chest - 0.5)
            dpP1.Y = pnt1.Y
            AddLineBP(pnt1, dpP1)
            ' Diagonal from the top edge's end down to the chest point at y 0.5, the level where
            ' side seam and flap start.
            dpP0.X = -(Chest - 0.5)
            dpP0.Y = pnt1.Y
            dpP1.X = -(Chest - 0.5)
            dpP1.Y = udtMeas.Cf - 3.25
            dpP2.X = -FChest
            dpP2.Y = 0.5
            AddLineBP(dpP2, dpP0)

            '****Left Side****
            dpP0.X = -FChest
            dpP0.Y = 0.5
            dpP1.X = -FHip
            dpP1.Y = -CInt(udtSetting.HipDepth)
            AddLineBP(dpP0, dpP1)

            '******************Bottom left
            dpP0.X = -FChest
            ' The flap reaches two button widths plus one seam allowance past the chest point:
            ' FChest 6, ButtonWidth 0.75 and SeamAll 0.5 put its edge at x = -8, then it drops to
            ' one below the hip depth and returns to the hip.
            dpP0.Y = 0.5
            dpP1.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP1.Y = 0.5
            AddLineBP(dpP0, dpP1)

            '******************Centerleft Side
            dpP0.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP0.Y = 0.5
            dpP1.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)

            '******************Bottom of Flap
            dpP0.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP0.Y = -(udtSetting.HipDepth + 1)
            dpP1.X = -FHip
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)

            ' Seams are added only once the whole outline on the layer exists, and not at all when
            ' SeamAll is zero or less.
            If udtSetting.SeamAll > 0 Then
                AddSeams(glLayer100, colUFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = udtMeas.Cf - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, glLayer100)

            ' The back has no handler of its own, so on this path its errors reach the Catch
            ' below.
            InfantOverallBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub InfantOverallBack()
        '*************************Back
        'get pants dimensions
        GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        ' Unlike the front, the depth is not rounded: HipDepth 7 gives -3.75.
        FinLength = -(udtSetting.HipDepth / 2 + 0.25)

        GetBackChestHip(BChest, BHip)
        ' Example: Cf 14 and Cb 12 give Depth 9, CbWaist 4, CbNeckPt.Y 15.375 (CbWaist + Cb -
        ' 0.625) and Shr 16.375.
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        CbNeckPt.Y = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625
        Dim Shr = CbNeckPt.Y + 1
        Dim HalfNeck = (((udtMeas.NeckCir) + 1) / 2) - 1
        Dim HalfNeck2 = HalfNeck / 2
        Dim BackChest = ((udtMeas.BWidth / 2) + gdDesignEase) - 0.125 + udtSetting.BChestWidth
        CbWaist = Depth + 1 - (udtMeas.Cb / 2)

        ' Rise from the waist is the upright leg of a right triangle with hypotenuse gdBSlope and
        ' base half the back width: slope 10 and BWidth 12 add 8. A slope shorter than the half
        ' width makes Math.Sqrt return NaN.
        BShHt = CbWaist + Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2)
        Dim ChestHt = (((BShHt - Depth) / 2) + udtSetting.BChestLevel)

        Dim ChestPbnt As Point2d
        ' These points are measured in from gdBodyWidth, then negated, so the strap lies over the
        ' back, whose centre back is at x = -gdBodyWidth.
        ChestPbnt.X = gdBodyWidth - (HalfNeck2 - 0.25)
        ChestPbnt.Y = Shr
        Dim SidePbnt As Point2d
        SidePbnt.X = gdBodyWidth - ((udtMeas.BWidth / 2) + gdDesignEase)
        SidePbnt.Y = BShHt
        Dim MidPt As New Point2d
        dpP0.X = -ChestPbnt.X
        dpP0.Y = ChestPbnt.Y
        dpP1.X = -SidePbnt.X
        dpP1.Y = SidePbnt.Y
        LocateMid(dpP0, dpP1, MidPt)
        Dim MidPtP0 As New Point2d
        ' The strap is built around the midpoint of the neck-to-shoulder line, with Locate given
        ' 0.75 toward each end.
        Locate(MidPt, dpP0, 0.75, MidPtP0)
        Dim MidPtSidePt As New Point2d
        Locate(MidPt, dpP1, 0.75, MidPtSidePt)
        Dim StrapPt As New Point2d

        '******top left side
        gActiveCAD.SetLayer(-1, glLayer132)
        gActiveCAD.SetColor(-1, colYBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y - 3
        ' MidPtP0 is both start and result, so it is replaced by a point -3 along its line to the
        ' back top corner before StrapPt is built from it.
        Locate(MidPtP0, dpP0, -3, MidPtP0)
        AddLineBP(dpP0, MidPtP0)
        Locate(MidPtP0, dpP0, 0.75, StrapPt)
        LinePt(MidPtP0, StrapPt, 0.75, gdRAngle, StrapPt)
        AddLineBP(MidPtSidePt, StrapPt)
        AddLineBP(MidPtP0, StrapPt)
        ' P0 is the middle point of the ruffle arc below.
        Locate(MidPtSidePt, StrapPt, -0.25, P0)

        '******shoulder ruffle
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y - 3
        dpP1.X = -FChest
        dpP1.Y = 0.5
        ' The ruffle's lower end lies 5 along the back's top edge, from its corner toward the
        ' chest point the back outline also uses.
        Locate(dpP0, dpP1, 5, dpP0)
        AddArcBP(MidPtSidePt, P0, dpP0)
        dpP1.X = -gdBodyWidth
        dpP1.Y = CbNeckPt.Y - 3
        AddLineBP(dpP0, dpP1)

        '******label strap
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbNeckPt.Y - 3
        gsPieceName = "Strap"
        DrawText(dpP0, glLayer132)

        If udtSetting.SeamAll > 0 Then
            AddSeams(glLayer132, colYBack, True)
        End If

        '********************************BACK
        gActiveCAD.SetLayer(-1, glLayer104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y - 3
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y - 3
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        '****Left Side
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(udtSetting.HipDepth + 1)
        ' The back side seam goes through DrawMarkings, between the same chest and hip levels the
        ' front uses.
        DrawMarkings(dpP0, dpP1)

        '******Bottom left
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - BHip - udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)

        '******Centerleft Side
        dpP0.X = -(gdBodyWidth - BHip - udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - BHip - udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP1.Y = -(udtSetting.HipDepth + 1)
        AddLineBP(dpP0, dpP1)

        '******Bottom of Flap
        dpP0.X = -(gdBodyWidth - BHip - udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP0.Y = -(udtSetting.HipDepth + 1)
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(udtSetting.HipDepth + 1)
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(glLayer104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth - 3
        gsPieceName = "Back"
        DrawText(dpP0, glLayer104)

        ' The strap is lifted 2; the back moves left by 5 plus FHip minus BWaist, and that shift
        ' is kept so the back leg can reuse it.
        dpP0.X = 0
        dpP0.Y = 2
        SeparatePieces(glLayer132, dpP0)

        dpP0.X = -(5 + ((FHip - BWaist)))
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub InfantCoverallSlacks()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'get pants dimensions
            GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            InfantSlackFrontPantLength(Ss, Inseam)

            ' Only the y values from InfantSlackFrontPantLength are kept; the side seam takes the
            ' hip x and the inseam sits 1 less in x than the crotch point.
            Ss.X = FSideHip.X
            Inseam.X = CrotchPt.X - 1

            'grainline for front pants leg
            dpP0.X = FSideHip.X + 0.25
            dpP0.Y = FSideHip.Y
            DrawNotch(dpP0, FSideHip)

            ' Grainline stands FGrain from the side hip, from hip level to Ss.Y + 2.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' The crotch settings move the curve's middle point; changing the shared field does
            ' not carry over, since each later routine refills it from GetInfantPantDimensions.
            FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
            FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight
            AddArcBP(FMidHip, FMidCrotch, CrotchPt)

            ' Playsuit fronts get no centre-front line from waist to hip.
            If udtStyleText.UStyle <> "Playsuit" Then
                AddLineBP(CfWaistPt, FMidHip)
            End If

            DrawInfantPantsFrontSSInseam(FSideHip, FCrotchExt, CrotchPt, Ss, Inseam)
            DrawInfantPantsFrontHemline(Ss, Inseam)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The front leg moves by -CfWaistPt.Y, and gdSloperYOffset keeps that waist height.
            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)


            gdSloperYOffset = CfWaistPt.Y
            ChangeJumpsuitLayers(108, glLayer100)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub InfantCoverallSlacksBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'get pants dimensions
        GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        InfantSlackBackPantLength(Ss, Inseam)
        ' Mirror of the front: the inseam is 1 greater in x than the back crotch point, and the
        ' grainline lies BGrain on the other side of the side hip.
        Ss.X = BSideHip.X
        Inseam.X = BCrotchPt.X + 1

        ' Overalls get no back hip notch; every other style does.
        Select Case (udtStyleText.UStyle)
            Case "Overalls"
            Case Else
                'grainline for back pants leg
                dpP1.X = BSideHip.X - 0.25
                dpP1.Y = BSideHip.Y
                DrawNotch(BSideHip, dpP1)
        End Select

        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth
        BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)

        DrawInfantPantsBackSSInseam(BSideHip, BCrotchPt, Ss, Inseam)
        DrawInfantPantsBackHemline(Ss, Inseam)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' gdBackXOffset must already hold the back bodice shift, and the front waist y is used so
        ' both legs move by the same vertical amount.
        dpP0.X = gdBackXOffset
        dpP0.Y = -CfWaistPt.Y
        SeparatePieces(112, dpP0)

        ChangeJumpsuitLayers(112, 104)
    End Sub

    Friend Sub FootiesFront()
        'declare variables
        Dim FootieExt As Double
        Try
            ' FootieExt sizes the sole: hemlines 6 and 7 give about 4.73, for a sole about 2.36
            ' wide and 5.23 long.
            FootieExt = (gdFHemline + gdBHemline) / 2.75

            'feet sole pattern
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            dpP0.X = 0
            dpP0.Y = 0
            ' The footie body is as wide as the average of the two hemlines, 6.5 in that example.
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = (gdFHemline + gdBHemline) / 2
            dpP0.Y = -udtSetting.SeamAll
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = udtSetting.FootLength + 0.5 + udtSetting.SeamAll
            ' The fold line overshoots both ends by one seam allowance to span the seamed outline;
            ' its handle is fetched right after drawing so only that entity is marked as the
            ' mirror line.
            DrawCF(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.FootLength / 3
            AddLineBP(dpP0, dpP1)

            '*******Toe
            dpP0.X = 0
            ' The toe is two arcs meeting at P0, midway between the left edge's top at one third
            ' of the foot length and the fold line's top 0.5 past the foot length; each arc ends
            ' 0.25 from its corner.
            dpP0.Y = udtSetting.FootLength / 3
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = udtSetting.FootLength + 0.5
            LocateMid(dpP0, dpP1, P0)
            dpP0.X = ((gdFHemline + gdBHemline) / 2) - 0.25
            dpP0.Y = udtSetting.FootLength + 0.5
            dpP1.X = (gdFHemline + gdBHemline) / 2
            dpP1.Y = udtSetting.FootLength + 0.5
            AddArcBP(P0, dpP0, dpP1)
            LENGTHOFARC(P0, dpP0, dpP1)

            '*******side
            dpP0.X = 0.25
            dpP0.Y = udtSetting.FootLength / 3
            dpP1.X = 0
            dpP1.Y = udtSetting.FootLength / 3
            AddArcBP(P0, dpP0, dpP1)
            LENGTHOFARC(P0, dpP0, dpP1)

            'feet sole pattern
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)

            'Sole Body
            dpP0.X = 0
            ' The sole is an oval of four arcs: top and bottom arcs through P0 and P3, the centres
            ' of its short edges, and side arcs through P6 and P7.
            dpP0.Y = FootieExt + 0.5
            dpP1.X = FootieExt / 2
            dpP1.Y = FootieExt + 0.5
            LocateMid(dpP0, dpP1, P0)
            dpP0.X = 0.25
            dpP0.Y = 0
            dpP1.X = (FootieExt / 2) - 0.25
            dpP1.Y = 0
            LocateMid(dpP0, dpP1, P3)

            dpP0.X = 0.25
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = FootieExt + 0.5

            ' P1, P4, P2 and P5 sit 0.25 in from each end of the left and right edges, so the arcs
            ' meet short of the corners.
            Locate(dpP0, dpP1, 0.25, P4)
            Locate(dpP1, dpP0, 0.25, P1)

            dpP0.X = FootieExt / 2
            dpP0.Y = FootieExt + 0.5
            dpP1.X = (FootieExt / 2) - 0.25
            dpP1.Y = 0
            Locate(dpP0, dpP1, 0.25, P2)
            Locate(dpP1, dpP0, 0.25, P5)
            LocateMid(P1, P4, P6)
            LocateMid(P2, P5, P7)
            ' Pushing the side midpoints 0.5 outward makes the side arcs bulge instead of lying
            ' straight.
            P6.X -= 0.5
            P7.X += 0.5

            AddArcBP(P1, P0, P2)
            AddArcBP(P4, P3, P5)

            AddArcBP(P1, P6, P4)
            AddArcBP(P2, P7, P5)


            dpP0.X = 0.5
            dpP0.Y = FootieExt / 2
            gsPieceName = "Footie Sole"
            DrawText(dpP0, glLayer113)

            'footies body
            dpP0.X = 4
            dpP0.Y = 3
            gsPieceName = "Footie"
            DrawText(dpP0, glLayer109)

            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(113, colLSBack, True)
            End If

            dpP0.X = 16
            ' Both pieces move by -CfWaistPt.Y, which this routine never sets, so a pant routine
            ' must have run first.
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(109, dpP0)

            dpP0.X = 7
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(113, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
