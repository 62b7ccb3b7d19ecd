Option Strict Off
Option Explicit On
Module modHistoricFacings
    ''' <summary>
    ''' These points and dLegLength are module-level scratch values shared by every routine here, so
    ''' each call overwrites what the previous one left and none of them may be relied on after a
    ''' call returns.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

    Dim P1 As Point2d
    Dim P0 As Point2d
    Dim P2 As Point2d
    Dim dLegLength As Double

    ''' <summary>
    ''' Draws a dHei by dWid rectangle at the origin and labels it with gsPieceName, which the
    ''' caller must set first. This routine never separates the piece, so it stays where it was
    ''' drawn.
    ''' </summary>
    Friend Sub GeneralFacingHistoric(ByVal bAddSeams As Boolean)

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Dim dHei As Double, dWid As Double
        dHei = gdFacingLength
        dWid = gdFacingWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        dpP0.X = 0.5
        dpP0.Y = 0.5
        AddTextBP(dpP0, gsPieceName)

        Select Case udtStyleText.UStyle
            Case "Ruched Bustle"

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = dHei

                ' Splits the left edge into thirds, measured down from the top corner. For a 12
                ' long facing the marks land 4 and 8 below the top.
                dLegLength = LINELENGTH(dpP0, dpP1) / 3
                'P0
                Locate(dpP1, dpP0, dLegLength, P0)
                'P1
                Locate(dpP1, dpP0, dLegLength * 2, P1)

                ' Uses gdFacingWidth, the same value as dWid here, so each marking spans the full
                ' width of the facing.
                P2.X = P0.X + gdFacingWidth
                P2.Y = P0.Y
                DrawMarkings(P0, P2)

                P2.X = P1.X + gdFacingWidth
                P2.Y = P1.Y
                DrawMarkings(P1, P2)

        End Select

        ' Seam allowance needs both a non-zero global SeamAll and the caller's bAddSeams flag.
        If udtSetting.SeamAll > 0 And bAddSeams Then
            AddSeams(129, colFacingFront, False)
        End If

    End Sub

    ''' <summary>
    ''' Draws a plain strip with no seam allowance. The label is drawn without setting gsPieceName,
    ''' so it uses whatever name the caller left.
    ''' </summary>
    Friend Sub BindingTemplate(ByVal dFacingLength As Double, ByVal dFacingWidth As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)


        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dFacingLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dFacingLength
        dpP1.X = dFacingWidth
        dpP1.Y = dFacingLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = dFacingWidth
        dpP0.Y = dFacingLength
        dpP1.X = dFacingWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dFacingWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 1
        DrawTextToAngle(dpP0, gdRAngle)

        ' Only layer 124 is moved; a strip on any other layer stays at the origin.
        If iLayerNum = 124 Then
            dpP0.X = 10
            dpP0.Y = 0
            SeparatePieces(124, dpP0)
        End If

    End Sub


    Friend Sub FourteenSurcoteSleeveFacing()


        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Dim dHei As Double
        Dim dWid As Double
        ' The 2 added here is the space above the V marker, which sits at dHei - 2.
        dHei = gdFacingLength + 2
        dWid = 4


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        'Add V Marker on centerfront of garment sleeveheight
        'Locations V marker half of seam allowance below sleeveheight location 
        dpP0.X = (dWid / 2) - 0.125
        dpP0.Y = dHei - 2
        dpP1.X = (dWid / 2) + 0.125
        dpP1.Y = dHei - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = dWid / 2
        dpP0.Y = 0
        dpP1.X = dWid / 2
        dpP1.Y = dHei - 2
        DrawMarkings(dpP0, dpP1)
        ' The V's two legs run from 0.25 either side of the centre at the bottom edge up to the
        ' 0.125 crossbar ends.
        dpP0.X = (dWid / 2) - 0.25
        dpP0.Y = 0
        dpP1.X = (dWid / 2) - 0.125
        dpP1.Y = dHei - 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = (dWid / 2) + 0.25
        dpP0.Y = 0
        dpP1.X = (dWid / 2) + 0.125
        dpP1.Y = dHei - 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 0.5
        gsPieceName = "Sleeve Facing"
        DrawTextToAngle(dpP0, gdRAngle)

        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, False)
        End If

        'For now separate all shell pieces.

        dpP0.X = 10
        ' Shifts the piece down by its own height, gdFacingLength + 2, plus 10 across.
        dpP0.Y = -(gdFacingLength + 2)
        SeparatePieces(129, dpP0)

    End Sub

    Friend Sub LaceClosureFacing()

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        Dim dHei As Double, dWid As Double

        ' The facing height follows the back length for each style. Width is always 2.
        Select Case udtStyleText.UStyle
            Case "12th Bliaut 1", "12th Bliaut Corsage", "Bliaut Corset"
                dHei = gdCBLength
            Case "16th Empire Gown"
                dHei = udtSetting.HipDepth
            Case "15th Gown"
                dHei = gdCBLength + udtSetting.HipDepth
            Case Else
                dHei = udtMeas.Cb + udtSetting.HipDepth
        End Select

        dWid = 2

        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 0.5
        gsPieceName = "Lace Closure Facing"
        DrawTextToAngle(dpP0, gdRAngle)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, False)
        End If

        ' The placement offset depends on style. Seams were added before the move, so they move on
        ' layer 132 with the outline.
        Select Case udtStyleText.UStyle
            Case "16th Empire Gown"
                'left next to curtain
                dpP0.X = gdBackXOffset - (gdBodyWidth + 6)
                dpP0.Y = 0
            Case "19th Early Gown"
                'Left next to curtain and below
                dpP0.X = gdBackXOffset - (gdBodyWidth + 20)
                dpP0.Y = -gdCBLength
            Case "14th Cotehardie"
                'CF left to center of center back length
                dpP0.X = 5
                dpP0.Y = -(gdCBLength / 2)
            Case Else
                dpP0.X = gdBackXOffset - (gdBodyWidth + 6)
                dpP0.Y = -(gdCBLength / 2)
        End Select

        SeparatePieces(132, dpP0)

    End Sub
    Friend Sub FitchetsFacing()

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        Dim dHei As Double, dWid As Double
        dHei = 9
        dWid = 3

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Fixed slot marking 0.5 wide, centred on the 3 wide piece, running from 2 up to 7. It
        ' does not depend on any measurement.
        dpP0.X = 1.25
        dpP0.Y = 7
        dpP1.X = 1.75
        dpP1.Y = 7
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.25
        dpP0.Y = 7
        dpP1.X = 1.25
        dpP1.Y = 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.75
        dpP0.Y = 7
        dpP1.X = 1.75
        dpP1.Y = 2
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 1.25
        dpP0.Y = 2
        dpP1.X = 1.75
        dpP1.Y = 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 0.5
        gsPieceName = "Fitchets Facing"
        DrawTextToAngle(dpP0, gdRAngle)

        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, False)
        End If


        dpP0.X = 5
        dpP0.Y = 5
        SeparatePieces(129, dpP0)

    End Sub

    Friend Sub ArmholeGatherBand()

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colArmholeBand)

        Dim dHei As Double
        Dim dWid As Double

        ' Half of (bicep + 2), plus one seam allowance at each end. With bicep 12 and SeamAll 0.5
        ' this is 7 + 1 = 8. The allowance is part of the length, so AddSeams is not called here.
        dHei = ((udtMeas.Bicep + 2) / 2) + (udtSetting.SeamAll * 2)
        dWid = 1

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 0.5
        gsPieceName = "Armscye Template"
        DrawTextToAngle(dpP0, gdRAngle)

        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

    End Sub

    Friend Sub NecklineGatherBandHIST()

        gActiveCAD.SetLayer(-1, 138)
        gActiveCAD.SetColor(-1, colNecklineBand)

        Dim dHei As Double
        Dim dWid As Double

        ' With gdpFNeckPt.X = -4 the band is 8 before the extra 3, so dHei = 11.
        dHei = (Math.Abs(gdpFNeckPt.X)) * 2
        'dfNeckPt.X is subtracted from the end so the values need to be converted to a positive
        dHei = dHei + 3 'Added 3 so when cut out in fabric there will be room for a facing on both sides of each side of band.
        '(FNECKLINE) x (2" Wide Band)
        dWid = 2


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        'End of This section
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        'I want a 45 degree angle at the two corners at dpP1.
        'We need to do this so when the neck band is placed next to the garment with the 45 degree angle end 
        'resting against where the front of the garment should end it will also end at an angle on the back
        'instead of straight across which is not correct.  This is the reseason for all the lines below with
        'the 45 degree angles at the points dpP1 and below p0.
        'End of this section
        LinePt(dpP0, dpP1, dWid, DEG2RAD(-45), P1)
        ' The top edge leaves the top left corner at -45 degrees instead of running square across,
        ' and P1 becomes the top right corner.
        AddLineBP(dpP0, P1)


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0

        LinePt(dpP0, dpP1, dWid, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)
        ' The right edge joins the two angled corners directly, so it is shorter than the left
        ' edge and the band is a trapezoid, not a rectangle.
        AddLineBP(P0, P1)
        'End of this section

        dpP0.X = 0.5
        dpP0.Y = 2

        gsPieceName = "Neckline Band"
        DrawTextToAngle(dpP0, gdRAngle)

        If udtSetting.SeamAll > 0 Then
            AddSeams(138, colNecklineBand, False)
        End If

        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(138, dpP0)

    End Sub

    Friend Sub ShoulderGatherBandHIST()

        gActiveCAD.SetLayer(-1, 141)
        gActiveCAD.SetColor(-1, colShoulderBand)

        Dim dHei As Double
        Dim dWid As Double

        ' With FNeckDepth 3, (2.75 + 3) * 2 = 11.5, and 14.5 once the 3 below is added.
        dHei = (2.75 + udtSetting.FNeckDepth) * 2
        dHei = dHei + 3 'Added 3 so when cut out in fabric there will be room for a facing on both sides of each side of band.

        dWid = 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        'End of This section
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        'I want a 45 degree angle at the two corners at dpP1.
        'We need to do this so when the neck band is placed next to the garment with the 45 degree angle end 
        'resting against where the front of the garment should end it will also end at an angle on the back
        'instead of straight across which is not correct.  This is the reseason for all the lines below with
        'the 45 degree angles at the points dpP1 and below p0.
        'End of this section
        LinePt(dpP0, dpP1, dWid, DEG2RAD(-45), P1)
        AddLineBP(dpP0, P1)


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0


        LinePt(dpP0, dpP1, dWid, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)
        AddLineBP(P0, P1)
        'End of this section

        dpP0.X = 0.5
        dpP0.Y = 2
        gsPieceName = "Shoulder Band"
        DrawTextToAngle(dpP0, gdRAngle)

        If udtSetting.SeamAll > 0 Then
            AddSeams(141, colShoulderBand, False)
        End If

        dpP0.X = 8
        dpP0.Y = 0
        SeparatePieces(141, dpP0)

    End Sub


    Friend Sub HipGatherBand()

        gActiveCAD.SetLayer(-1, 31)
        gActiveCAD.SetColor(-1, colHipBand)

        Dim dHei As Double
        Dim dWid As Double

        ' The front side seam length plus one seam allowance at each end. A 10 side seam with
        ' SeamAll 0.5 gives 11. AddSeams is not called, so the allowance appears only in this
        ' length.
        dHei = gdFSideseamLength + (udtSetting.SeamAll * 2)
        dWid = 1

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = dHei
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWid
        dpP0.Y = dHei
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWid
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 0.5
        gsPieceName = "Sideseam Template"
        DrawTextToAngle(dpP0, gdRAngle)

        dpP0.X = 5
        dpP0.Y = -5
        SeparatePieces(31, dpP0)

    End Sub

End Module
