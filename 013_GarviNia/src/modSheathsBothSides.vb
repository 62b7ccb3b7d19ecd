Option Strict Off
Option Explicit On

Imports System.Reflection

''' <summary>
''' Every procedure here reads and writes these same module-level points and measurements, so values
''' left by one call are still in place for the next. The back procedures read globals that the
''' front ones set, such as gdpFArmDepth and gdFSideseamLength, so the matching front procedure has
''' to run first.
''' </summary>
Module modSheathsBothSides
    Private dpP0 As modStructures.Point2d    ' Temp point
    Private dpP1 As modStructures.Point2d    ' Temp point
    ''' <summary>
    ''' Starts at -1. GetLayer fills this and colLayerColor, and the pair is then passed on to the
    ''' skirt and neckline routines so they draw on the same layer with the same pen color.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As System.Drawing.Color
    Private SideFrontFinLength, SideBackFinLength As Double

    Private BArmDepth As modStructures.Point2d
    Private CfNeckPt As modStructures.Point2d
    Private BNeckPt As modStructures.Point2d
    Private FSideHem, BSideHem As modStructures.Point2d
    Private FSideHip, BSideHip As modStructures.Point2d
    Private FMidHip, BMidHip As modStructures.Point2d
    Private FArmDepth As modStructures.Point2d
    Private ArmscyeTop As modStructures.Point2d
    Private ArmscyeBottom As modStructures.Point2d
    Private ShoulderLeft As modStructures.Point2d
    Private ShoulderRight As modStructures.Point2d
    Private NeckPt As modStructures.Point2d
    Private ShoulderPt As modStructures.Point2d
    Private LArmMid As modStructures.Point2d
    Private UarmMid As modStructures.Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As modStructures.Point2d
    Private SideDartPt As modStructures.Point2d
    Private CfWaistPt As modStructures.Point2d
    Private SideTop As modStructures.Point2d
    Private SideBottom As modStructures.Point2d
    Private BChest As Double
    Private BSideWaist As modStructures.Point2d
    Private CbNeckPt As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As modStructures.Point2d
    Private FUDartPoint As modStructures.Point2d
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P0Center As modStructures.Point2d
    Private P2Center As modStructures.Point2d
    Private P0L As modStructures.Point2d
    Private P0R As modStructures.Point2d
    Private YokePt As modStructures.Point2d
    Private RYokePt As modStructures.Point2d
    Private TopWristPt As modStructures.Point2d
    Private BottomWristPt As modStructures.Point2d
    Private MidSidePt As modStructures.Point2d
    Private CbWaist As Double
    Private FrontFinLength, BackFinLength, FHip, BHip, BustAdj, BWaist As Double
    Private FLDartPoint As modStructures.Point2d

    ' RIGHT SIDE
    Private RNeckPt As modStructures.Point2d
    Private RShoulderPt As modStructures.Point2d
    Private RArmscyeTop As modStructures.Point2d
    Private RArmscyeBottom As modStructures.Point2d
    Private RShoulderLeft As modStructures.Point2d
    Private RShoulderRight As modStructures.Point2d
    Private RFSideWaist As modStructures.Point2d
    Private RFArmDepth As modStructures.Point2d
    Private RBSideWaist As modStructures.Point2d
    Private RBArmDepth As modStructures.Point2d
    Private RFUDartPoint As modStructures.Point2d
    Private RUarmMid As modStructures.Point2d
    Private RLArmMid As modStructures.Point2d
    Private RSideTop As modStructures.Point2d
    Private RSideBottom As modStructures.Point2d
    Private RSideDartCenter As modStructures.Point2d
    Private RSideDartPt As modStructures.Point2d
    Private RFSideHip, RFMidHip, RFSideHem As modStructures.Point2d

    Friend Sub SheathSwoopScoopFront()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will sheath the front bodice of a SWOOP/SCOOP DRESS/SHIRT
        '
        ' Created    : 12/3/2013
        ' Modified   : 1/10/2014 Added side dart changes
        ' Comments   : The lower front of the bodice will be slightly narrower if SideDartAngle = 0 then no sidedart
        ' 
        ' ******************************************************************************************************
        Try

            Dim dNeckDepth As Double

            GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' Get the current length of skirts
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Gets the amount that must be added on for large cup sizes.
            Call BustCupAdjustment(BustAdj)

            ' Gets the chest, waist and hip measurements after adjustments have been made
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            ' Calculate the front neckline for the entire pattern 
            Call CalcNeckline()

            ' Determine where the shoulder and neck points are located
            Call CalcNeckShoulderPoints(BustAdj)

            ' Final fix for pivoting the front shoulder dart to the bust point, needed in case a small dart is needed
            Depth = ((udtMeas.Cf / 3) * 2)
            ' Worked example: Cf = 15 gives Depth = 10. With Cb = 16, CbWaist = 11 - 8 = 3, and
            ' Depth becomes 10 - (3 - 0.375) = 7.375. A larger Cb lowers CbWaist and so leaves
            ' Depth larger.
            CbWaist = (Depth + 1) - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)

            ' Set dart angle, for sheath, this is 0 since there's no side dart
            SideDartAngle = 0

            ' Find the origin of the waist, overall depth and the balance point of the front pattern
            ' Note: The waist length will be just about 1/2 of the garment waist measurement
            CfWaistPt.X = 0
            CfWaistPt.Y = -udtSetting.HipDepth * 0.5

            ' Find the shoulder point and side seam waist point for the front bodice
            FArmDepth.X = -FChest
            ' The armdepth drops udtSetting.Armdrop below Depth and is then raised 1/2. Depth
            ' 7.375 with Armdrop 3 gives Y = 4.875. This point is saved below in gdpFArmDepth, and
            ' the back reads it from there.
            FArmDepth.Y = Depth - udtSetting.Armdrop + 0.5

            Select Case udtStyle.WaistFit
                Case gbFitClose
                    ' Adjust the front waist back by 1/4 inch
                    FSideWaist.X = FArmDepth.X
                Case Else
                    ' For any fit other than close, the side waist sits 3/4 inside the hip width,
                    ' so FHip = 10 puts it at X = -9.25. Close fit keeps the side waist under the
                    ' armdepth point, which makes the sideseam vertical.
                    FSideWaist.X = -(FHip - 0.75)
            End Select
            FSideWaist.Y = 0

            ' Determine the  hip points
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth

            ' Store the front sideseam length for the front back and skirts
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Store the front armdepth points
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' Determine the shoulder and neckpoint guides
            Call LocateMid(gdpFShldPt, gdpFNeckPt, P0)
            Call Locate(P0, gdpFNeckPt, 0.5, NeckPt)
            Call Locate(P0, gdpFShldPt, 0.5, ShoulderPt)
            ' Set to 1.0 to match the two 0.5 steps taken from the shoulder midpoint P0 just
            ' above. The dolman procedures read gdFShLth later.
            gdFShLth = 1.0#

            ' Now calculate the armscye points 
            ' Start by doing the upper armscye points
            ' Store the gdRAngle is Global variable to be used in the drawing of Sleeve
            Call Locate(ShoulderPt, NeckPt, 0.25, P0)
            Call LinePt(ShoulderPt, P0, 0.25, -gdRAngle, UarmMid)
            ' Now do the lower armscye area
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' ArmscyeTop.Y is halfway between the shoulder level and the armdepth level, plus
            ' udtSetting.FChestLevel. ShoulderPt.Y = 16 and FArmDepth.Y = 8 give 12 + FChestLevel.
            ' Its X moves inward by FChestWidth, starting from 1/4 past UarmMid.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            Call LocatePtArc(ArmscyeTop, UarmMid, ShoulderPt, -0.25, LArmMid)

            ' Start drawing front bodice block.  Set the points for the right front sideseam
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y
            RShoulderPt.X = -ShoulderPt.X
            RShoulderPt.Y = ShoulderPt.Y

            RArmscyeTop.X = -ArmscyeTop.X
            RArmscyeTop.Y = ArmscyeTop.Y
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y

            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            ' FUDartPoint is not assigned in this procedure. The mirrored point therefore carries
            ' whatever an earlier procedure in this module last stored there.
            RFUDartPoint.X = -FUDartPoint.X
            RFUDartPoint.Y = FUDartPoint.Y

            ' These points are changed because they are reversed from the back
            RUarmMid.X = -UarmMid.X
            RUarmMid.Y = UarmMid.Y
            RLArmMid.X = -LArmMid.X
            RLArmMid.Y = LArmMid.Y

            ' Determine points needed to draw neckline and shoulder
            ' Locate the points 1/4 inch in and down from the neckpoint on each side in order to smooth out the curve
            dNeckDepth = udtSetting.FNeckDepth
            Call Locate(NeckPt, ShoulderPt, dNeckDepth, P0L)
            ' The angle sign here is the opposite of the right-side call further down, because the
            ' right neck points are mirrored in X. The two signs have to change together so that
            ' both neck offsets turn toward the body.
            Call LinePt(NeckPt, P0L, dNeckDepth, gdRAngle, P0L)
            ' FNeckWidth and FNeckHeight shift the neckline point after the angled offset. The
            ' right side subtracts the width instead of adding it, for the same mirroring reason.
            P0L.X = P0L.X + udtSetting.FNeckWidth
            P0L.Y = P0L.Y + udtSetting.FNeckHeight
            Call AddLineBP(NeckPt, P0L)

            ' Draw the front shoulder line
            Call AddLineBP(NeckPt, ShoulderPt)

            ' Draw the front upper armhole
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

            Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' Next draw the sideseam. The front and back will have a slightly different sidseam length
            ' The sideseam of the front and back will be the same
            Select Case udtStyle.WaistFit
                Case gbFitClose
                    ' Close fit draws one straight line from the armdepth point to the hip. Other
                    ' fits draw a straight line to the waist and then a curve to the hip through
                    ' FMidHip, which sits 1/4 off the hip point.
                    Call AddLineBP(FArmDepth, FSideHip)
                Case Else
                    Call AddLineBP(FArmDepth, FSideWaist)
                    ' Deine midhip point
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    ' Draw the hip line from Sidewaist point to the hip line
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            Call RectangleMarking(FSideHip)

            ' Now show the  Bust line
            ' Add the Bust curve here
            dpP0.X = RArmscyeTop.X
            dpP0.Y = RArmscyeTop.Y - 1
            Call AddArcBP(RArmscyeTop, dpP0, CfWaistPt)
            Call LocatePtArc(CfWaistPt, dpP0, RArmscyeTop, -0.25, dpP1)

            ' Draw the waistline here
            Call AddArcBP(CfWaistPt, dpP1, FSideHip)

            Call GetLayer(iLayerNum, colLayerColor, SideSkirtLayer)
            ' The skirt is drawn on SideSkirtLayer with the layer number and color just fetched.
            ' FrontSeamLayer is restored afterwards so the right-side neckline goes back on the
            ' seam layer.
            Call DrawCollectionsSheathFrontSkirt(FSideHip, FHip, iLayerNum, colLayerColor)
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            'Draw the right side of the collar
            giFBodySide = SIDE_RIGHT

            ' Locate necklneck point on the front at an 'angle such that the point is 1/4 inch away from the neck
            ' The 1st parameter must be the same sign as the the 4th parameter below
            Call Locate(RNeckPt, RShoulderPt, dNeckDepth, P0R)
            Call LinePt(RNeckPt, P0R, dNeckDepth, -gdRAngle, P0R)
            P0R.X = P0R.X - udtSetting.FNeckWidth
            P0R.Y = P0R.Y + udtSetting.FNeckHeight
            Call AddLineBP(RNeckPt, P0R)

            ' Draw the neck line
            Call Locate(P0R, RNeckPt, -0.25, dpP0)
            Call AddArcBP(P0L, dpP0, P0R)
            ' This is half of the full neckline. The arc spans both sides, and the two short neck
            ' lines are counted as one length times 2 because the sides match. An arc of 8 and a
            ' line of 0.5 give (8 + 1) / 2 = 4.5.
            gdFNeckLength = (((LENGTHOFARC(P0R, dpP0, P0L) + (LINELENGTH(NeckPt, P0L) * 2)) / 2))

            ' Draw the front and back shoulder lines
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the upper armhole
            Call AddArcBP(RShoulderPt, RUarmMid, RArmscyeTop)
            ' The layer switches to SideSkirtLayer before the lower right armhole and stays there
            ' through the right skirt and the bust curve.
            Call GetLayer(iLayerNum, colLayerColor, SideSkirtLayer)
            Call AddArcBP(RArmscyeTop, RLArmMid, RFArmDepth)


            ' Draw the right side waistline for the front
            If udtStyle.WaistFit = 1 Then Call AddLineBP(RFArmDepth, RFSideWaist)
            If udtStyle.WaistFit = gbFitClose Then RFSideWaist.Y = RFArmDepth.Y

            ' Get the current layer number and set the skirt layer and color
            Call DrawCollectionsSheathFrontSkirt(RFSideWaist, FHip, iLayerNum, colLayerColor)

            ' Now draw the Bust line
            dpP0.X = RArmscyeTop.X
            dpP0.Y = RArmscyeTop.Y - 1
            Call AddArcBP(RArmscyeTop, dpP0, CfWaistPt)
            Call LocatePtArc(CfWaistPt, dpP0, RArmscyeTop, -0.25, dpP1)
            Call AddArcBP(CfWaistPt, dpP1, FSideHip)

            '  Insert the pattern markings and pattern name
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            ' Insert the pattern markings and pattern name
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FSideHip.Y - 3
            gsPieceName = "Skirt Front"
            Call DrawText(dpP0, SKIRT_FRONT)

            ' 09/01/2015
            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(SKIRT_FRONT, colUSFront, True)

            ' This will prevent the separated screens from overlapping each other
            dpP0.X = 5
            dpP0.Y = -10
            ' The skirt front moves 5 across and 10 down from the bodice so the two pieces do not
            ' sit on top of each other.
            Call SeparatePieces(SKIRT_FRONT, dpP0)
        Catch ex As Exception
            ' The method name is read at run time for the error report. The exception is not
            ' rethrown, so a failure leaves whatever was already drawn in place and the procedure
            ' ends there.
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This procedure has no Try block, unlike the front, so any exception goes straight to the
    ''' caller.
    ''' </summary>
    Friend Sub SheathSwoopScoopBack()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will sheath the back bodice of a SWOOP/SCOOP DRESS/SHIRT
        ' Created   : 12/5/2013
        ' Modified  :
        ' Comments  : 
        '
        ' ******************************************************************************************************
        Dim dNeckDepth As Double
        ' The centre back point at mid hip depth. It is the back counterpart of CfWaistPt and the
        ' end point of the back bust and waist curves.
        Dim dpCatcherSide As modStructures.Point2d

        giBBodySide = SIDE_LEFT

        ' GET THE LEFT SIDE LAYER
        Call GetLayer(iLayerNum, colLayerColor, BackSeamLayer)

        ' Get the current length of skirts
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        ' Gets the chest, waist and hip measurements after adjustments have been made
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' Find the origin of the waist, overall depth and the balance point of the back pattern
        dpCatcherSide.X = -gdBodyWidth
        dpCatcherSide.Y = -udtSetting.HipDepth * 0.5

        ' Determine the back armdepth points
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back armdepth height is copied from the front, so SheathSwoopScoopFront must already
        ' have set gdpFArmDepth.
        BArmDepth.Y = gdpFArmDepth.Y

        ' Determine the Back Sidewaist points and reset the sidehip point
        Select Case udtStyle.WaistFit
            Case gbFitClose
                BSideWaist.X = BArmDepth.X
            Case Else
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        End Select
        BSideWaist.Y = 0

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth

        'Locate the shoulder and neck points
        Call LocateMid(gdpBShldPt, gdpBNeckPt, P0)
        Call Locate(P0, gdpBNeckPt, 0.5, BNeckPt)
        Call Locate(P0, gdpBShldPt, 0.5, ShoulderPt)

        ' *******************************************************
        ' Now calculate the armscye points 
        ' Start by doing the upper armscye points
        Call Locate(ShoulderPt, BNeckPt, 0.25, P0)
        ' The angle sign is the opposite of the front's, because the back is drawn facing the
        ' other way.
        Call LinePt(ShoulderPt, P0, 0.25, gdRAngle, UarmMid)
        ' Now do the lower armscye area
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        Call LocatePtArc(ArmscyeTop, UarmMid, ShoulderPt, -0.25, LArmMid)

        ' *******************************************************
        ' Now start by drawing back bodice block
        ' Draw the left side first

        Dim dFrFx, dFsFx, dFaTx, dFlFx, dFmFx, dFwFx As Double
        ' Each offset is the distance of a left-back point from centre back. The matching
        ' right-back point goes the same distance on the other side of it. Example: gdBodyWidth 20
        ' and BNeckPt.X = -17 give an offset of 3 and RNeckPt.X = -23. The formula reflects about
        ' centre back only for points with negative X no further out than gdBodyWidth.
        dFrFx = gdBodyWidth - Math.Abs(BNeckPt.X)
        dFsFx = gdBodyWidth - Math.Abs(ShoulderPt.X)
        dFaTx = gdBodyWidth - Math.Abs(ArmscyeTop.X)
        dFlFx = gdBodyWidth - Math.Abs(UarmMid.X)
        dFmFx = gdBodyWidth - Math.Abs(LArmMid.X)
        dFwFx = gdBodyWidth - Math.Abs(BSideWaist.X)

        RNeckPt.X = -(gdBodyWidth + dFrFx)
        RNeckPt.Y = BNeckPt.Y
        RShoulderPt.X = -(gdBodyWidth + dFsFx)
        RShoulderPt.Y = ShoulderPt.Y
        ' Uses BChest directly, mirroring BArmDepth.X = -(gdBodyWidth - BChest) on the left.
        ' gdBodyWidth 20 and BChest 9 give -11 and -29.
        RBArmDepth.X = -(gdBodyWidth + BChest)
        RBArmDepth.Y = BArmDepth.Y
        RBSideWaist.X = -(gdBodyWidth + dFwFx)
        RBSideWaist.Y = BSideWaist.Y
        ' Draw the next group of points
        RArmscyeTop.X = -(gdBodyWidth + dFaTx)
        RArmscyeTop.Y = ArmscyeTop.Y
        RUarmMid.X = -(gdBodyWidth + dFlFx)
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -(gdBodyWidth + dFmFx)
        RLArmMid.Y = LArmMid.Y

        ' ****************************************************************************************
        ' Now that the points are located draw the block pattern in line form
        ' Translate the body points by the width
        dNeckDepth = udtSetting.BNeckDepth

        ' Compute the left back neckline
        ' Locate neckline point on the back at an angle such that the point is 1/4 inch away from the neck & shoulder
        Call Locate(BNeckPt, ShoulderPt, dNeckDepth, P0L)
        Call LinePt(BNeckPt, P0L, dNeckDepth, -gdRAngle, P0L)
        ' The left back subtracts BNeckWidth where the left front adds FNeckWidth, because the
        ' back is a mirror of the front. The right back adds it.
        P0L.X = P0L.X - udtSetting.BNeckWidth
        P0L.Y = P0L.Y + udtSetting.BNeckHeight
        ' draw the back neckline
        Call AddLineBP(BNeckPt, P0L)
        ' Draw the back left shoulder
        Call AddLineBP(BNeckPt, ShoulderPt)
        ' Draw the back left upper armhole
        Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        ' Draw the back underarm for both left and right
        Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        ' ********************************************************
        ' Draw the left sideseam Start by defining the temporary points
        Select Case udtStyle.WaistFit
            Case gbFitClose
                Call AddLineBP(BArmDepth, BSideHip)
            Case Else
                Call AddLineBP(BArmDepth, BSideWaist)
                ' Deine midhip points
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                ' THEN MAKE ONE ARC
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select
        ' Marks the side hip point on the back pattern.
        Call RectangleMarking(BSideHip)

        ' Bust curve start here
        dpP0.X = RArmscyeTop.X
        dpP0.Y = RArmscyeTop.Y - 1
        Call AddArcBP(RArmscyeTop, dpP0, dpCatcherSide)
        Call LocatePtArc(dpCatcherSide, dpP0, RArmscyeTop, -0.25, dpP1)
        ' Draw the waistline here
        Call AddArcBP(dpCatcherSide, dpP1, BSideHip)

        ' Draw the back skirt
        Call GetLayer(iLayerNum, colLayerColor, BackSkirtLayer)
        Call DrawCollectionsSheathBackSkirt(BSideHip, BHip, iLayerNum, colLayerColor)

        ' ********************************************* RIGHT SIDE ***************
        ' Draw both shoulders and the rest of the back
        ' FRONT MUST BE THE RIGHT SIDE
        giBBodySide = SIDE_RIGHT

        ' LOCATE NECKLINE POINT ON THE FRONT AT AN ANGLE SUCH THAT THE POINT IS 1/4 INCH AWAY FROM THE NECK
        ' The 1st parameter must be the same sign as the the 4th parameter below
        Call GetLayer(iLayerNum, colLayerColor, BackSeamLayer)
        Call Locate(RNeckPt, RShoulderPt, dNeckDepth, P0R)
        Call LinePt(RNeckPt, P0R, dNeckDepth, gdRAngle, P0R)
        P0R.X = P0R.X + udtSetting.BNeckWidth
        P0R.Y = P0R.Y + udtSetting.BNeckHeight
        Call AddLineBP(RNeckPt, P0R)

        ' Draw the neck line
        Call Locate(P0R, RNeckPt, -0.25, dpP0)
        Call AddArcBP(P0L, dpP0, P0R)
        ' Half of the back neckline, computed the same way as gdFNeckLength on the front.
        gdBNeckLength = (LENGTHOFARC(P0R, dpP0, P0L) + LINELENGTH(BNeckPt, P0L) * 2) / 2

        ' Now draw in the front shoulder seam
        Call AddLineBP(RNeckPt, RShoulderPt)

        ' Draw the front upper armhole
        Call AddArcBP(RShoulderPt, RUarmMid, RArmscyeTop)
        ' Draw the front under armhole
        Call GetLayer(iLayerNum, colLayerColor, BackSkirtLayer)
        Call AddArcBP(RArmscyeTop, RLArmMid, RBArmDepth)

        ' Draw right back sideseams
        If udtStyle.WaistFit = 1 Then Call AddLineBP(RBArmDepth, RBSideWaist)
        If udtStyle.WaistFit = gbFitClose Then RBSideWaist.Y = RBArmDepth.Y

        ' draw the back waistline
        Call DrawCollectionsSheathBackSkirt(RBSideWaist, BHip, iLayerNum, colLayerColor)

        dpP0.X = RArmscyeTop.X
        dpP0.Y = RArmscyeTop.Y - 1
        Call AddArcBP(RArmscyeTop, dpP0, dpCatcherSide)
        Call LocatePtArc(dpCatcherSide, dpP0, RArmscyeTop, -0.25, dpP1)

        ' Add the Bust curve here
        Call AddArcBP(dpCatcherSide, dpP1, BSideHip)

        'Insert the pattern name
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, BACK)

        ' Insert the Skirt name
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BSideHip.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, SKIRT_BACK)

        ' 09/01/2015
        If udtSetting.SeamAll > 0 Then Call AddSeams(BACK, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(SKIRT_BACK, colUSBack, True)

        ' Determine the Xcurpos for separate pieces
        Call GetSeparatePiecesBackOffset(dpP0)

        ' The separate screens call were causing the pieces to totally overlap
        Call SeparatePieces(BACK, dpP0)

        gdBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5

        ' Added for SWOOP GATHERED
        dpP0.Y = -10
        Call SeparatePieces(SKIRT_BACK, dpP0)

    End Sub


    Friend Sub SheathVYokeFront()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will draw the YOKE SHEATH FRONT armhole
        '
        ' Created    : 01/14/2021
        ' Modified   : 
        ' Comments   : 
        '
        ' ******************************************************************************************************
        Try

            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' Get the current length of skirts
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Gets the amount that must be added on for large cup sizes.
            Call BustCupAdjustment(BustAdj)

            ' Get the front and back chest measurement after the CF/CB Chest adjustments b
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)

            ' Get the front and back waist measurements as determine in the pattern set up with any adjustment
            Call GetWaist(FWaist, BWaist)

            ' Get front sidewaist location
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Final fix for pivoting the front shoulder dart to the bust point, needed in case a small dart is needed
            ' Calculate the back shoulder and neckline
            Call CalcNeckline()
            ' Neckline and shoulder guides are set before Depth here, as in the scoop front.
            Call CalcNeckShoulderPoints(BustAdj)

            ' Depth that needs to be found based on CF
            Depth = ((udtMeas.Cf / 3) * 2)
            CbWaist = (Depth + 1) - udtMeas.Cb / 2

            ' Side and Back Waist Point
            Depth = Depth - (CbWaist - 0.375)

            ' Set dart angle, for sheath, this is 0 since there's no side dart
            SideDartAngle = 0

            ' FIND THE ARMDEPTH POINT AND SIDEWAIST POINT FOR THE FRONT BODICE
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            ' dpP0 is the chest point at Depth and dpP1 is the hip point at the skirt's finished
            ' length. FArmDepth therefore depends on GetSkirtFinLength having run first.
            dpP1.Y = FrontFinLength

            ' Armdrop is measured from the shoulder point to the lower armhole so lower the armdepth point here
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' The 1/2 lift is applied before gdpFArmDepth is saved, so the back reads the raised
            ' value.
            FArmDepth.Y = FArmDepth.Y + 0.5

            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' Determine side waist and hip points
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0

            ' Now store the sideseam lengths
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' FIND THE ARMDEPTH POINT AND SIDEWAIST POINT FOR THE FRONT BODICE
            FSideHip.X = FArmDepth.X
            ' The yoke is asymmetric. The left hip point sits LYokeDepth/2 below the waist and the
            ' right one 1.5 times LYokeDepth. LYokeDepth = 4 gives -2 and -6.
            FSideHip.Y = -udtSetting.LYokeDepth / 2

            RFSideHip.X = -FArmDepth.X
            RFSideHip.Y = -(udtSetting.LYokeDepth + udtSetting.LYokeDepth / 2)

            FSideHem.X = FSideHip.X
            FSideHem.Y = FrontFinLength

            RFSideHem.X = -FSideHip.X
            RFSideHem.Y = FSideHem.Y


            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Now calculate the armscye points 
            ' Start by doing the upper armscye points
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y
            RShoulderPt.X = -ShoulderPt.X
            RShoulderPt.Y = ShoulderPt.Y

            RArmscyeTop.X = -ArmscyeTop.X
            RArmscyeTop.Y = ArmscyeTop.Y
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y

            ' RYokePt sits at the neck X on the right side and at ArmscyeTop's height.
            ' dpYokeRearBottom is its mirror on the left.
            RYokePt.X = RNeckPt.X
            RYokePt.Y = RArmscyeTop.Y

            YokePt.X = RFArmDepth.X
            ' The right yoke edge runs from the right armdepth X, 6 below the armdepth.
            YokePt.Y = FArmDepth.Y - 6

            Dim dpYokeRearBottom As modStructures.Point2d

            dpYokeRearBottom.X = -RYokePt.X
            dpYokeRearBottom.Y = RYokePt.Y

            ' dpP0 shares RYokePt.X, so RYokePt to dpP0 is a vertical line. P0 is where that line
            ' meets the line from ArmscyeTop to YokePt.
            dpP0.X = RYokePt.X
            dpP0.Y = 0

            ' determine the yoke bottom step point
            Call FindInt(RYokePt, dpP0, ArmscyeTop, YokePt, P0)

            ' P1 starts as the mirror of P0 so it can serve as the far end of the line passed in.
            ' The call below then writes the intersection back into P1.
            P1.X = -P0.X
            P1.Y = P0.Y

            ' Determine yoke bottom rear point
            Call FindInt(ArmscyeTop, P0, dpYokeRearBottom, P1, P1)

            ' The line from (0, 0) to (0, Cf) is the centre front. P2Center is where ArmscyeTop to
            ' P0 crosses it, and the CF labels are anchored there.
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = udtMeas.Cf

            ' Calculate the bust center
            Call FindInt(dpP0, dpP1, ArmscyeTop, P0, P2Center)

            ' Add the bust curve here
            ' Display the bust line on the left side
            Call GetLayer(iLayerNum, colLayerColor, FrontYokeLayer)

            ' Add 'CENTER FRONT display
            ' Draw the LEFT side of the sheath pattern

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the front armhole by locating the midarmhole and Bust points
            ' Armscye Bottom stop here and dont go beyond the Bust point.
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            ' Draw the left side front yoke part
            Call AddLineBP(NeckPt, RYokePt)
            Call AddLineBP(ArmscyeTop, P0)
            Call AddLineBP(RYokePt, P0)

            ' Place the CF Label
            dpP0.X = P2Center.X
            dpP0.Y = P2Center.Y + 4
            ' The CF label sits 4 above P2Center.
            Call DrawCF(dpP0, P2Center)

            ' Draw the LEFT side of the sheath pattern
            Call GetLayer(iLayerNum, colLayerColor, 11)

            ' draw the right front yoke part
            giFBodySide = SIDE_RIGHT

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, ShoulderRight, ShoulderLeft)
            Call AddLineBP(RNeckPt, dpYokeRearBottom)
            Call AddLineBP(dpYokeRearBottom, P1)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call GetFrontArmholePoints(ShoulderPt, FArmDepth, RArmscyeTop, RUarmMid, RLArmMid)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawUpperFrontArmhole(RNeckPt, RShoulderPt, RUarmMid, RArmscyeTop)
            ' ALL SHOULD STOP PIERCING THE BUST POINT
            Call DrawLowerFrontArmhole(RArmscyeTop, RFArmDepth, RLArmMid)
            Call AddLineBP(RFArmDepth, YokePt)
            Call AddLineBP(YokePt, P1)

            ' Place the CF Label
            dpP0.X = P2Center.X
            dpP0.Y = P2Center.Y + 4
            Call DrawCF(dpP0, P2Center)

            ' Draw the LEFT side of the sheath pattern
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' draw the right front sheath part
            giFBodySide = SIDE_LEFT

            ' draw the right front armhole
            Call AddLineBP(ArmscyeTop, YokePt)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawLowerFrontArmhole(ArmscyeTop, FArmDepth, LArmMid)

            ' Add the right sidefsehip line
            Call AddLineBP(FArmDepth, FSideHip)
            Call AddLineBP(YokePt, RFSideHip)
            Call AddLineBP(FSideHip, RFSideHip)

            dpP0.X = 0
            dpP0.Y = 0
            ' draw the 'CF symble
            Call DrawCF(dpP0, P2Center)


            Call GetLayer(iLayerNum, colLayerColor, SideSkirtLayer)

            ' P0 lies FHip/2 from RFSideHip toward FSideHip and splits the skirt into two panels.
            ' P0Center drops that split point to hem level.
            Call Locate(RFSideHip, FSideHip, FHip / 2, P0)

            P0Center.X = P0.X
            P0Center.Y = FSideHem.Y

            Call AddLineBP(FSideHip, FSideHem)
            Call AddLineBP(P0, P0Center)
            Call AddLineBP(FSideHip, P0)

            Call DrawHemline(FSideHem, P0Center)
            If udtSetting.SeamAll > 0 Then
                ' The hem allowance starts SeamAll away from P0Center in X. It is drawn only when
                ' allowances are on.
                dpP0.X = P0Center.X + udtSetting.SeamAll
                dpP0.Y = P0Center.Y
                Call DrawStraightFrontHemAllowance(False, dpP0, FSideHem)
            End If

            Call GetLayer(iLayerNum, colLayerColor, GodetLayer)
            Call AddLineBP(P0, P0Center)
            ' GodetHeight is taken from the panel split line here, before TriangleGodet is called
            ' at the end of this procedure.
            udtSetting.GodetHeight = LINELENGTH(P0, P0Center)

            Call AddLineBP(RFSideHip, RFSideHem)
            Call AddLineBP(P0, RFSideHip)
            Call DrawHemline(P0Center, RFSideHem)


            If udtSetting.SeamAll > 0 Then
                dpP1.X = RFSideHem.X + udtSetting.SeamAll
                dpP1.Y = RFSideHem.Y
                Call DrawStraightFrontHemAllowance(False, dpP1, P0Center)
            End If

            '10/22/2017
            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(SKIRT_FRONT, colUSFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT_SIDE_UNDER, colUSSFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT_YOKE_RIGHT, colYFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT_YOKE_LEFT, colYSFront, True)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = RYokePt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONT)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = RYokePt.Y + 2
            gsPieceName = "Right Yoke Front"
            Call DrawText(dpP0, FRONT_YOKE_RIGHT)

            dpP0.X = RShoulderPt.X - 3
            dpP0.Y = RYokePt.Y + 2
            gsPieceName = "Left Yoke Front"
            Call DrawText(dpP0, FRONT_YOKE_LEFT)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = FSideHip.Y - 4
            gsPieceName = "Skirt Left Front"
            Call DrawText(dpP0, SKIRT_FRONT)


            dpP0.X = P0.X + 2
            dpP0.Y = P0.Y - 2
            gsPieceName = "Skirt Right Front"
            Call DrawText(dpP0, FRONT_SIDE_UNDER)


            ' 11/07/2022
            dpP0.X = 0
            ' Both yokes move up 4, and the left yoke also moves 14 across. The two skirt panels
            ' move down 6, and the right panel also moves 6 across.
            dpP0.Y = 4
            Call SeparatePieces(FRONT_YOKE_RIGHT, dpP0)

            dpP0.X = 14
            dpP0.Y = 4
            Call SeparatePieces(FRONT_YOKE_LEFT, dpP0)

            dpP0.X = 0
            dpP0.Y = -6
            Call SeparatePieces(SKIRT_FRONT, dpP0)

            dpP0.X = 6
            dpP0.Y = -6
            Call SeparatePieces(FRONT_SIDE_UNDER, dpP0)

            Call TriangleGodet()

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub


    Friend Sub SheathBothSidesFront()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will sheath the front bodice of a dress using the front princess 
        '               pattern and convert it into a sheath.
        ' Created    : 9/12/2013
        ' Modified   : 
        ' Comments   : 
        ' 
        ' ******************************************************************************************************
        Try

            ' Make sure that the object being called will draw on the LEFT side of the pattern
            giFBodySide = SIDE_LEFT

            ' Set current layer to FRONT BASE for torso and also set the pen color
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' Get the current length of skirts
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Gets the amount that must be added on for large cup sizes.
            Call BustCupAdjustment(BustAdj)

            ' Determine the FRONT dart styling and positioning
            ' Set the waist darts for the front torso
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Calculate the chest, waist and hip measurements and store them in the Global modStructures.Point2d variables
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            'Determine where the point of the front neck is located
            Call GetCfNeckPoint(CfNeckPt)

            ' Final fix for pivoting the front shoulder dart to the bust point, needed in case a small dart is needed
            ' Calculate the back shoulder and neckline
            Depth = ((udtMeas.Cf / 3) * 2)

            ' With gbSewFDarts0, the armdepth and side waist come from Depth and Armdrop with no
            ' side dart. Any other value takes them from the side bust dart.
            Select Case udtStyle.FDarts
                Case gbSewFDarts0
                    Depth = ((udtMeas.Cf / 3) * 2)
                    CbWaist = (Depth + 1) - udtMeas.Cb / 2
                    Depth = Depth - (CbWaist - 0.375)

                    ' Set dart angle, for sheath, this is 0 since there's no side dart
                    SideDartAngle = 0

                    ' FIND THE ARMDEPTH POINT AND SIDEWAIST POINT FOR THE FRONT BODICE
                    dpP0.X = -FChest
                    dpP0.Y = Depth
                    dpP1.X = -FHip
                    dpP1.Y = FrontFinLength

                    ' Armdrop is measured from the shoulder point to the lower armhole so lower the armdepth point here
                    Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

                    Select Case udtStyle.WaistFit
                        Case gbFitClose
                            FSideWaist.X = FArmDepth.X
                        Case Else
                            FSideWaist.X = -(FHip - 0.75)
                    End Select
                    FArmDepth.Y = FArmDepth.Y + 0.5

                    FSideWaist.Y = 0
                Case Else
                    ' Added 12/17/2018 for the side bust dart
                    ' Draw the side bust dart using dart A marking FindIntersectionFromPointAndLine
                    Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                    SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

                    ' Large cups lift the armdepth by twice BustAdj, so BustAdj = 0.5 raises it by
                    ' 1. gdpFArmDepth is refreshed only in this branch.
                    FArmDepth.Y = FArmDepth.Y + BustAdj * 2
                    gdpFArmDepth.X = FArmDepth.X
                    gdpFArmDepth.Y = FArmDepth.Y

                    ' In close fit, the side waist lines up under the lower leg of the side dart.
                    If udtStyle.WaistFit = gbFitClose Then FSideWaist.X = SideBottom.X
            End Select


            ' Display the bust line on the left side
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, FRONT, colUFront)

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Now calculate the armscye points 
            ' Start by doing the upper armscye points
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Draw the left upper darts
            Select Case udtStyle.FDarts
                ' Styles 4, 5 and 6 compute upper darts here. Styles 1, 2, 4 and 5 draw them
                ' further down. So 4 and 5 do both, 6 only computes, and 1 and 2 only draw.
                Case 4, 5, 6
                    Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
            Call CalculateFrontRightSidePoints()

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' Draw the front sideseam 
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Draw the left SHOULDER LINE, ARMHOLE, SIDESEAM, SIDE DART
            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5
                    Call DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            End Select

            ' SheathFrontWaistDarts runs once per side, with giFBodySide changed between the two
            ' calls.
            If udtStyle.NumFTorsoDarts > 0 Then
                ' Call this routne to drtermine the waist darts to be used
                Call SheathFrontWaistDarts()
            End If

            'Draw the left side of the skirt
            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            'Draw the right side of the collar for the front bodice
            giFBodySide = SIDE_RIGHT

            ' The CF-to-right neck arc bends through a point 1/4 across from the CF neck point.
            dpP1.X = CfNeckPt.X + 0.25
            dpP1.Y = CfNeckPt.Y
            Call AddArcBP(CfNeckPt, dpP1, RNeckPt)

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' Draw shoulder line 
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            ' draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            ' DRAW THE RIGHT MARK FOR THE NECKLINE
            Select Case udtStyle.FDarts
                Case 1, 2, 4, 5
                    ' Draw the the right shoulder line
                    Call DrawFrontUpperDarts(RNeckPt, RFUDartPoint, RSideTop, RSideBottom, RShoulderLeft, RShoulderRight, RArmscyeTop, RArmscyeBottom, RSideDartCenter, RSideDartPt, RFArmDepth, RFSideWaist)
            End Select

            ' Draw the right side front sideseam of the front sheath
            Call DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                ' Call this routine to determine the waist darts to be used for modFrontBaseRight
                Call SheathFrontWaistDarts()
            End If

            'Draw the right side of the skirt
            Call DrawSheathFrontSkirt(RFSideWaist, FHip, iLayerNum, colLayerColor)

            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            ' Draw the front right side of the sheath pattern as required
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            ' Changed to drawstyletext 09/01/2015
            Call DrawStyleText(dpP0, FRONT)

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub


    Friend Sub SheathBothSidesBack()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will sheath the back bodice of a dress using the back princess 
        '               pattern and convert it into a sheath.
        ' Created    : 9/12/2013
        ' Modified   : 
        ' Comments   : 
        ' 
        ' ******************************************************************************************************
        ' Make sure that the object being called will draw on the left side of the pattern
        giBBodySide = SIDE_LEFT

        ' Set current layer to back torso and also set the pen color
        Call GetLayer(iLayerNum, colLayerColor, BackSeamLayer)

        ' Get the current length of skirts
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        ' Get the front and back chest measurement after the CF/CB Chest adjustments b
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' The waist X returned here is replaced below by 3/4 inside the back hip width.
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' Call Procedure to get CB neckpoint
        Call GetCbNeckPoint(CbNeckPt)

        ' Determine points for BACK armhole, starting with the neck and shoulder points
        ' Final fix for pivoting the front shoulder dart to the bust point, needed in case a small dart is needed
        ' Calculate the back shoulder and neckline

        Depth = ((udtMeas.Cf / 3) * 2)

        'Locate the key arm and sideseam points
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Measured from centre back at -gdBodyWidth. gdBodyWidth 20 and BHip 9 give X = -11.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' Determine backarmdepth point
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' Determine the shoulder and neckpoint guides
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Draw the back neckline
        dpP0.X = CbNeckPt.X + 0.5
        dpP0.Y = CbNeckPt.Y
        Call AddArcBP(CbNeckPt, dpP0, BNeckPt)

        ' Now add the back shoulder line
        Call DrawBackShoulderLine(BNeckPt, ShoulderPt)

        ' Determine the back armhole points
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        ' Determine the points needed for the left side of armhole from ShoulderLeft To Bust
        Call CalculateBackLeftSidePoints()

        ' Add the left back armhole'
        Call DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then
            ' Call this routne to drtermine the waist darts to be used
            Call SheathBackWaistDarts()
        End If

        ' Add the sheath skirt here
        If giGarmentType = 5 Then
            ' Do nothing
        Else
            Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        ' RIGHT SIDE BODICE
        giBBodySide = SIDE_RIGHT

        '	' Draw the left side of the neck line arcs
        dpP0.X = CbNeckPt.X - 0.5
        dpP0.Y = CbNeckPt.Y
        Call AddArcBP(CbNeckPt, dpP0, RNeckPt)

        ' draw the front right shoulder line
        Call DrawLeftBackShoulderLine(RNeckPt, RShoulderPt)

        ' Draw the back right armhole
        Call DrawBackArmhole(RNeckPt, RShoulderPt, RBArmDepth, RUarmMid, RArmscyeTop, RLArmMid)

        ' Add the sheath detail here
        Call DrawSheathBackSideseam(RBArmDepth, RBSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then
            ' Call this routine to determine the waist darts to be used
            Call SheathBackWaistDarts()
        End If

        'Draw the right side of the skirt
        Call DrawSheathBackSkirt(RBSideWaist, BHip, iLayerNum, colLayerColor)

        ' Add the pattern components here
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, BACK)

        ' 09/01/2015
        If udtSetting.SeamAll > 0 Then Call AddSeams(BACK, colUBack, True)

        ' Determine the Xcurpos for separate pieces
        Call GetSeparatePiecesBackOffset(dpP0)

        ' The separate screens call were causing the pieces to totally overlap
        Call SeparatePieces(BACK, dpP0)

        ' Keeps the offset the back was moved by, for later use.
        gdBackXOffset = dpP0.X

    End Sub


    Friend Sub SheathBothSidesNoDartsFront()
        ' ******************************************************************************************************
        '
        ' Procedure : SheathBothSidesNoDartsFront
        ' Description: This procedure will sheath the front bodice of a dress using the front princess 
        '               pattern and convert it into a sheath.
        ' Created   : 9/12/2013
        ' Modified  : 
        ' Comments  : 
        ' 
        ' ******************************************************************************************************
        Try

            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' Get the current length of skirts
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' Determine the FRONT dart styling and positioning
            ' Set the waist darts for the front torso
            ' Calculate the chest, waist and hip measurements and store them in the Global modStructures.Point2d variables

            ' Determine the current bust cup size adjustment
            Call BustCupAdjustment(BustAdj)

            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            ' Final fix for pivoting the front shoulder dart to the bust point, needed in case a small dart is needed

            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Depth that needs to be found based on CF
            Depth = ((udtMeas.Cf / 3) * 2)
            CbWaist = (Depth + 1) - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)

            ' Set dart angle, for sheath, this is 0 since there's no side dart
            SideDartAngle = 0

            ' FIND THE ARMDEPTH POINT AND SIDEWAIST POINT FOR THE FRONT BODICE
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' Armdrop is measured from the shoulder point to the lower armhole so lower the armdepth point here
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' Only close fit overrides the side waist from GetFrontSideWaist. Other fits keep that
            ' value.
            Select Case udtStyle.WaistFit
                Case gbFitClose
                    FSideWaist.X = FArmDepth.X
            End Select
            FArmDepth.Y = FArmDepth.Y + 0.5

            FSideWaist.Y = 0

            ' Now store the sideseam lengths
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Draw the left side of the sheath pattern, starting with the neckline and shoulder
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, FRONT, colUFront)

            ' The layer is reset to FrontSeamLayer after the neckline, so the rest of the front
            ' draws on the seam layer.
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Now calculate the armscye points 
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
            Call CalculateFrontRightSidePoints()

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' Draw the front sideseam 
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                ' Call this routne to drtermine the waist darts to be used
                Call SheathFrontWaistDarts()
            End If

            'Draw the left side of the skirt
            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            'Draw the right side of the collar for the front bodice
            giFBodySide = SIDE_RIGHT

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' Draw shoulder line 
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, ShoulderRight, ShoulderLeft)

            ' draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            ' Draw the right side front sideseam of the front sheath
            Call DrawSheathFrontSideseam(RFArmDepth, RSideTop, RSideBottom, RFSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                ' Call this routine to determine the waist darts to be used for modFrontBaseRight
                Call SheathFrontWaistDarts()
            End If

            'Draw the right side of the skirt

            'COLLECTION
            If giGarmentType = 5 Then
                ' Do nothing
            Else
                Call DrawSheathFrontSkirt(RFSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            ' Draw the front right side of the sheath pattern as required
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            ' Changed to drawstyletext 09/01/2015
            Call DrawStyleText(dpP0, FRONT)

            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    Friend Sub SheathDolmanBothSidesFront()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will draw the Dolman sheath front
        ' Created    : 12/16/2014
        ' Modified   : 
        ' Comments   : 
        ' 
        ' ******************************************************************************************************
        Dim dBWidth As Double

        ' Add 1/4 inch for bodice to skirt top seamline for fabric
        dBWidth = udtSetting.ButtonWidth * 2 + 0.375

        Try

            ' Make sure that the object being called will draw on the LEFT side of the pattern
            ' Set current layer to FRONT BASE for torso and also set the pen color

            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            ' Get the current length of skirts
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            'Gets the amount that must be added on for large cup sizes.
            Call BustCupAdjustment(BustAdj)

            ' Determine the FRONT dart styling and positioning
            ' Set the waist darts for the front torso
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Calculate the chest, waist and hip measurements and store them in the Global modStructures.Point2d variables
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            '  Locate the shoulder and neck points
            ' Calculate the back shoulder and neckline
            Depth = ((udtMeas.Cf / 3) * 2)

            FArmDepth.X = -FChest
            ' The dolman armdepth sits 2 plus Armdrop below Depth, with no 1/2 lift. Cf = 15 and
            ' Armdrop 3 give 10 - 5 = 5.
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' No back view
            ' Draw the collar here
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, FRONT, colUFront)

            ' Store the back neck point and shoulder point
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Calculate the 3/4 sleevelength of sleevelength plus shoulderlength(gdFShLth) 
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            ' Locate the bottom wrist point taking into account length as well
            Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' BottomWristPt is half the hem circumference off TopWristPt, turned by -gdRAngle. The
            ' back uses +gdRAngle.
            Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' Locate the ShoulderPt guide point where there is suppose to be cap fullness
            Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)

            ' The Dolman has only 1 Underarmseam so draw the underarm seam
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, FRONT, colUFront)

            ' Draw the darts here for the front
            If udtStyle.NumFTorsoDarts > 0 Then
                ' Call this routine to determine the waist darts to be used for modFrontBaseLeft
                Call SheathFrontWaistDarts()
            End If

            If udtStyle.SleeveDetachable Then
                ' Draw the front armhole by locating the midarmhole and Bust points
                Call ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else
                ' YES SHIRT DOLAN SLEEVE
                ' Draw normal shoulderline
                Call DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If

            ' Only needed for the gather sleeve, the frill will need to be drawn
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The half hem circumference is doubled back to the full wrist. SleeveHemCir = 10
            ' gives a line of 5 and gdFinWrist = 10.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            ' Measured from the moved ShoulderPt, not the stored shoulder guide.
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            ' Draw the left side of the skirt for the front bodice
            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' Add the pattern components here
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            ' Changed to drawstyletext 09/01/2015
            Call DrawStyleText(dpP0, FRONT)

            ' *************************************************************
            'Draw the right side of the collar for the front bodice
            giFBodySide = SIDE_RIGHT

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' Draw shoulder line 
            ' draw the front armhole by locating the midarmhole and Bust points
            Dim dpRTopWrist, dpRBottomWrist As modStructures.Point2d
            RNeckPt.X = -NeckPt.X
            RNeckPt.Y = NeckPt.Y
            dpRTopWrist.X = -TopWristPt.X
            dpRTopWrist.Y = TopWristPt.Y
            dpRBottomWrist.X = -BottomWristPt.X
            dpRBottomWrist.Y = BottomWristPt.Y
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            Call AddLineBP(RNeckPt, dpRTopWrist)
            Call AddLineBP(dpRTopWrist, dpRBottomWrist)

            ' The Dolman has only 1 Underarmseam so draw the underarm seam
            Call DolmanUnderarmSeamFront(RFArmDepth, RFSideWaist, dpRBottomWrist, MidSidePt, FRONT, colUFront)

            If udtStyle.NumFTorsoDarts > 0 Then
                ' Call this routine to determine the waist darts to be used for modFrontBaseRight
                Call SheathFrontWaistDarts()
            End If

            'Draw the right side of the skirt
            ' COLLECTION
            If giGarmentType = 5 Then
                ' Do nothing
            Else
                Call DrawSheathFrontSkirt(RFSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            ' 11/21/2020
            If udtStyle.KimonoStyle = STYLE_KIMONO_BURRITO Then
                Call DrawGusset()
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub


    Friend Sub SheathDolmanBothSidesBack()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will draw the Dolman sheath back torso
        ' Created    : 12/16/2014
        ' Modified   : 
        ' Comments   : 
        ' 
        ' ******************************************************************************************************
        Dim dBWidth As Double

        ' Add in for the left back extension
        dBWidth = udtSetting.ButtonWidth + 0.25

        ' GET THE LEFT SIDE LAYER
        Call GetLayer(iLayerNum, colLayerColor, BackSeamLayer)

        ' Get the current length of skirts
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        ' Get the front and back chest measurement after the CF/CB Chest adjustments b
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        '   LOCATE BACK SIDEHIP  POINTS (ARE ON THE BODY)
        Depth = ((udtMeas.Cf / 3) * 2)

        ' 6/13/2017 BACK ARMDEPTH CHANGED
        ' Back armdepth does not go all the way dow to the front armdepth as 

        ' Define the BArmDepth.x
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Same armdepth height as the dolman front, so the two underarm seams meet.
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        ' Get the shoulder and neckpoints
        ' Determine the shoulder and neckpoint guides
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' 01/03/2017 Changed to call with skirt
        Call DrawNecklineBack(BackFinLength, BACK, colUBack)

        'Locate back sleeve orignial at sleevelength + 1/2 shoulder
        ' coordinates and restore basic bodice dimensions
        Call GetLayer(iLayerNum, colLayerColor, BackSeamLayer)

        ' Calculate the 3/4 sleevelength of sleevelength plus shoulderlength(gdFShLth)
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        ' Locate the ShoulderPt guide point where there is suppose to be cap fullness
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Locate the ShoulderPt guide point where there is suppost to be cap fullness
        Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        Call FilledRectangleMarking(ShoulderPt)

        ' Locate the bottom wrist point taking into account length as well
        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        ' Draw the left side of the skirt for the back bodice
        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, BACK, colUBack)

        ' Draw the back darts here
        If udtStyle.NumBTorsoDarts > 0 Then
            ' Call this routne to drtermine the waist darts to be used
            Call SheathBackWaistDarts()
        End If

        If udtStyle.SleeveDetachable Then
            ' Draw the front armhole by locating the midarmhole and Bust points
            Call ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)

            ' A detachable sleeve puts its placket on BACK_PLACKET_SLEEVE. A fixed sleeve puts it
            ' on BACK.
            If udtStyle.SleeveCuff > 0 Then
                Call DolmanSleevePlacket(TopWristPt, BottomWristPt, BACK_PLACKET_SLEEVE, colSleeveShortBack)
            End If
        Else
            ' Draw the back shoulder
            Call DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

            ' Draw BACK Dolman line form the wrist points
            Call AddLineBP(TopWristPt, BottomWristPt)

            If udtStyle.SleeveCuff > 0 Then
                Call DolmanSleevePlacket(TopWristPt, BottomWristPt, BACK, colUBack)
            End If
        End If

        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        'Draw the right side of the skirt
        If giGarmentType = 5 Then
            ' Do nothing
        Else
            Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        ' Draw the pattern components here
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, BACK)

        ' RIGHT SIDE BODICE
        giBBodySide = SIDE_RIGHT

        ' Determine points for BACK armhole, starting with the neck and shoulder points
        Call CalculateDolmanBackLeftSidePoints()

        '     LOCATE BACK NECKLINE POINT ON THE BACK AT AN ANGLE SUCH THAT THE POINT IS 1/4 INCH AWAY FROM THE NECK
        ' The 1st parameter must be the same sign as the the 4th parameter below
        ' Also, locate back neckpoint
        ' Draw the front right shoulder line
        Call AddLineBP(NeckPt, TopWristPt)
        Call AddLineBP(TopWristPt, BottomWristPt)

        ' The Dolman has only 1 Underarmseam so draw the underarm seam
        Call DolmanUnderarmSeamBack(RBArmDepth, RBSideWaist, BottomWristPt, MidSidePt, BACK, colUBack)

        ' Draw the darts here for the front
        If udtStyle.NumBTorsoDarts > 0 Then
            ' Call this routine to determine the waist darts to be used
            Call SheathBackWaistDarts()
        End If

        'Draw the right side of the skirt
        If giGarmentType = 5 Then
            ' Do nothing
        Else
            Call DrawSheathBackSkirt(RBSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        'Now add the current all around seams added to the Trimmed pieces. 
        If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then Call AddSeams(BACK, colUBack, True)

        ' Add the pattern components here
        ' Determine the Xcurpos for separate pieces
        ' The separate screens call were causing the pieces to totally overlap
        ' Added for SWOOP GATHERED
        dpP0.X = -(udtSetting.SleeveLength + 10) * 2
        dpP0.Y = 0

        Call SeparatePieces(BACK, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub BodiceAsymmetricDartsFront()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will draw the SHEATH front bodice with an asymmetric darts on the left bust and waistline
        ' Created    : 2/19/2014
        ' Comments   : Draw the side dart line for an easier visual reference
        '
        ' ******************************************************************************************************
        Try

            Dim dpSideBust, dpTpTmp As modStructures.Point2d
            Dim tmpLength As Double
            Dim dpUpperArcTop, dpUpperArcBottom, dpUpperDartPt, dpLowerDartPt As modStructures.Point2d

            'Set Current layer to FRONT BASE for torso and also set the pen color
            '  Make sure that the object being called will draw on the LEFT side of the pattern
            giFBodySide = SIDE_LEFT

            ' Get the current length of skirts
            Call GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Determine the FRONT dart styling and positioning
            ' Get the amount needed to be added on to the customer front waist measurement if they have a large bust
            Call BustCupAdjustment(BustAdj)

            ' Get the adjust front waist and set the waist dart for the front torso
            ' Get the front and back chest measurement after the CF/CB Chest adjustments 
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            ' Depth that needs to be found based on CF
            Depth = ((udtMeas.Cf / 3) * 2)

            '************************************************************************************
            ' Now start the left side points and then transfer them to the right
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The same BustAdj lift as the sheath front: twice BustAdj.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            If udtStyle.WaistFit = gbFitClose Then FSideWaist.X = SideBottom.X

            ' Now add the front under bust line circle here
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, FRONT, colUFront)

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Now calculate the armscye points 
            ' Start by doing the upper armscye points
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            '*****************************************************************************
            'Now add the line font and rear side of the waist
            ' RIGHT SIDE OF THE BODICE
            giFBodySide = SIDE_RIGHT

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
            Call CalculateFrontRightSidePoints()

            ' Add the neckline curve here 01/03/2017 for the right side
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)

            'Draw 3 mark for depth of the right sleeve armscye
            Call CalcSheathAsymmetricDarts(SideTop, SideBottom, FUDartPoint, SideDartAngle, FArmDepth, FSideWaist, ArmscyeBottom, LArmMid, dpSideBust, dpTpTmp, RArmscyeBottom, RLArmMid, RFArmDepth, RFSideWaist, RFUDartPoint)

            ' The waist points are forced to plus and minus FWaist at the Y that
            ' CalcSheathAsymmetricDarts returned in dpTpTmp. This keeps the waist line level and
            ' symmetric about CF: FWaist = 7 gives -7 and 7.
            dpTpTmp.X = -FWaist
            FSideWaist.X = -FWaist
            FSideWaist.Y = dpTpTmp.Y
            RFSideWaist.X = FWaist
            RFSideWaist.Y = dpTpTmp.Y

            ' Get the temp length from the left bust darts to the waist point
            tmpLength = LINELENGTH(RFUDartPoint, dpTpTmp)

            ' Locate the temp dart point from the bottom right bust dart using the length to get from the right bust dart to the waist point
            ' left
            Call Locate(RFUDartPoint, dpSideBust, tmpLength, dpSideBust)

            ' gdFSideseamLength here is the value CalculateFrontRightSidePoints stored above.
            Call Locate(FArmDepth, dpSideBust, gdFSideseamLength, dpSideBust)

            ' Draw the upper CF darts here
            Call DrawBustPt()

            ' draw the front right shoulder line
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            ' draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            ' Add the bust curves here
            Call LocateMid(dpSideBust, dpTpTmp, dpLowerDartPt)
            Call Locate(RFUDartPoint, dpLowerDartPt, udtSetting.UFDartLength, dpLowerDartPt)

            Call LocateMid(RArmscyeTop, RArmscyeBottom, dpUpperDartPt)
            Call Locate(FUDartPoint, dpUpperDartPt, udtSetting.UFDartLength, dpUpperDartPt)

            Call LocateMid(dpSideBust, dpLowerDartPt, P0)
            Call LocateMid(dpTpTmp, dpLowerDartPt, P1)

            Call LocateMid(RArmscyeTop, dpUpperDartPt, dpUpperArcTop)
            Call LocateMid(RArmscyeBottom, dpUpperDartPt, dpUpperArcBottom)

            ' The dart leg midpoints are lifted 1/4 so each leg is drawn as a shallow curve.
            P0.Y = P0.Y + 0.25
            P1.Y = P1.Y + 0.25
            dpUpperArcTop.Y = dpUpperArcTop.Y + 0.25
            dpUpperArcBottom.Y = dpUpperArcBottom.Y + 0.25

            Call AddArcBP(dpSideBust, P0, dpLowerDartPt)
            Call AddArcBP(dpTpTmp, P1, dpLowerDartPt)

            Call AddArcBP(RArmscyeTop, dpUpperArcTop, dpUpperDartPt)
            Call AddArcBP(RArmscyeBottom, dpUpperArcBottom, dpUpperDartPt)

            Call AddLineBP(FArmDepth, dpSideBust)
            ' The sideseam length is re-stored from the seam just drawn.
            gdFSideseamLength = LINELENGTH(FArmDepth, dpSideBust)

            Call AddLineBP(RFArmDepth, RFSideWaist)
            Call AddLineBP(FSideWaist, RFSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            ' Draw the front right side of the sheath pattern as required
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"

            Call DrawStyleText(dpP0, FRONT)
        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub


    Friend Sub BodiceIntersectingDartsFront()
        ' ******************************************************************************************************
        '
        ' Description: This procedure will draw the front sheath bodice with an intersecting darts on the left bust and waistline
        '               with detail
        ' Created   : 2/19/2014
        ' Modified  : 
        ' Comments  : 10/24/2020 need to view the sidebust points intersect identicle to a dress
        '
        ' ******************************************************************************************************
        Try

            Dim dpSideBust, dpRSideBust, dpTpTmp, dpFSideBustInt, dpFSideBust, dpWaist As modStructures.Point2d
            Dim dpTpMid, dpBdMid As modStructures.Point2d

            'Set Current layer to FRONT BASE for torso and also set the pen color
            '  Make sure that the object being called will draw on the LEFT side of the pattern
            giFBodySide = SIDE_LEFT

            ' Get the current length of skirts
            Call GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Determine the FRONT dart styling and positioning
            ' Get the amount needed to be added on to the customer front waist measurement if they have a large bust
            Call BustCupAdjustment(BustAdj)

            ' Determine the FRONT dart styling and positioning
            ' Set the waist darts for the front torso
            Call GetFrontDartPoint(dpSideBust, dpRSideBust)

            ' Get the front and back chest measurement after the CF/CB Chest adjustments 
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)

            '************************************************************************************
            ' Now start the left side points and then transfer them to the right
            ' Depth that needs to be found based on CF

            Depth = ((udtMeas.Cf / 3) * 2)

            ' GetFrontDartPoint filled both points. dpRSideBust is replaced here by the mirror of
            ' dpSideBust.
            dpRSideBust.X = -dpSideBust.X
            dpRSideBust.Y = dpSideBust.Y

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(dpSideBust, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            ' The side waist is always at -FWaist here, whatever WaistFit is.
            FSideWaist.X = -FWaist

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Now calculate the armscye points 
            ' Start by doing the upper armscye points
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Add the neckline curve here
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)
            ' (02/08/2017): CHANGED NECKLINE FRONT SIDEDARTANGLE FROM 0
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontDartsShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            '*****************************************************************************
            ' Now add the line font and rear side of the waist
            ' Determine the dart points

            Call CalcIntersectingFrontDarts(SideTop, SideBottom, dpSideBust, SideDartAngle, FSideWaist, dpFSideBustInt, dpFSideBust, dpTpTmp, dpTpMid, dpBdMid, dpWaist)

            Call AddLineBP(FArmDepth, dpFSideBustInt)
            Call LocateMid(dpWaist, dpTpMid, P0)

            ' The dart point is UFDartLength from the bust point toward the midpoint of the waist
            ' and dart-top points.
            Call Locate(dpSideBust, P0, udtSetting.UFDartLength, P1)

            ' Draw the FRONT DART POINT
            Call DrawMarkings(P1, dpTpMid)
            Call DrawMarkings(P1, dpWaist)
            Call DrawDartCenter(P0, P1)

            Call AddLineBP(dpTpMid, dpFSideBustInt)
            Call AddLineBP(dpWaist, dpTpMid)
            gdFSideseamLength = LINELENGTH(FArmDepth, dpFSideBustInt)  ' only need to determine once the sideseam does not change
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' ******************************************************************************************************
            ' RIGHT SIDE THIS IS DRAWN BEHINT THE FRONT SO THE PEN COLOR SHOULD BE THE SAME COLOR AS THE FRONT
            ' Set current layer to FRONT BASE for torso and also set the pen color
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = SIDE_RIGHT

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' ******************************************************************************************************
            '  Add the neckline curve
            Call DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, iLayerNum, colLayerColor)

            ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
            Call CalculateFrontRightSidePoints()

            ' Add the upper CF darts here
            Call DrawBustPt()

            ' draw the FRONT POINT FOR THE RIGHT shoulder line
            Call DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)

            ' draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            '*****************************************************************************
            ' Now calculate the points on the right front dart
            Call LocateMid(dpWaist, dpBdMid, P0)
            Call Locate(dpRSideBust, P0, udtSetting.UFDartLength, P1)

            ' Draw the FRONT DART POINT
            Call DrawMarkings(P1, dpBdMid)
            Call DrawMarkings(P1, dpWaist)
            Call DrawDartCenter(P0, P1)

            Call AddLineBP(dpBdMid, dpFSideBust)
            Call AddLineBP(dpWaist, dpBdMid)

            ' 02/08/2017: No need to determine the sidseam again the same length as the left side
            Call AddLineBP(RFArmDepth, dpTpTmp)
            Call AddLineBP(dpFSideBust, dpTpTmp)

            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            ' Draw the front right side of the sheath pattern as required
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, FRONT)

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub


    Friend Sub BodiceIntersectingGatheredFront()
        ' ******************************************************************************************************
        ' Description: This procedure will draw the gathered asymmetric darts with the draped collar style on the left side
        ' ds_bodice_intg
        ' Created   : 2/19/2014
        ' Modified  : 
        ' Comments  : The armhole not going far enough down, draped collar is not there correctly 
        Dim dpSideWaist, dpSideSeam As modStructures.Point2d

        Try
            ' Set Current layer to FRONT BASE for torso and also set the pen color
            '  Make sure that the object being called will draw on the LEFT side of the pattern
            giFBodySide = SIDE_LEFT

            ' Get the current length of skirts
            Call GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Determine the FRONT dart styling and positioning
            ' Get the amount needed to be added on to the customer front waist measurement if they have a large bust
            Call BustCupAdjustment(BustAdj)

            ' Get the adjust front waist and set the waist dart for the front torso
            ' Get the front and back chest measurement after the CF/CB Chest adjustments 
            Dim dpSideBust, dpRSideBust As modStructures.Point2d

            Call GetFrontDartPoint(dpSideBust, dpRSideBust)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            ' Depth that needs to be found based on CF
            Depth = ((udtMeas.Cf / 3) * 2)

            '************************************************************************************
            ' Now start the left side points and then transfer them to the right
            dpRSideBust.X = -dpSideBust.X
            dpRSideBust.Y = dpSideBust.Y

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(dpSideBust, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y

            If udtStyle.WaistFit = gbFitClose Then FSideWaist.X = SideBottom.X

            ' Determine the shoulder and neckpoint guides
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Now calculate the armscye points 
            ' Start by doing the upper armscye points
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' 08/10/2016 FOR SOME STYLES THE NECKLINE IS NOTHING
            ' Add the upper CF darts here
            Call GetLayer(iLayerNum, colLayerColor, FrontSeamLayer)

            Call AsymmetricBodiceNecklines(SideDartAngle, BustAdj, FrontFinLength, iLayerNum, colLayerColor)

            Call DrawBustPt()

            ' draw the POINT FOR THE FRONT shoulder line
            Call DrawFrontDartsShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw the front armhole by locating the midarmhole and Bust points
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' Although the 1st part code is under the Feminine section of gbDRAWShoulder an extra shoulderline must be drawn or this section.

            'DRAW THE FIRST SIDESEAM AND SIDEWAIST EXTENSION
            ' Now calculate the length of the Sideseam
            Call AddLineBP(FArmDepth, SideTop)
            Dim dpTmpLeftLen As Double = LINELENGTH(FArmDepth, SideTop)

            dpSideWaist = FSideWaist
            Call AddLineBP(SideBottom, dpSideWaist)
            Dim dpTmpRightLen As Double = LINELENGTH(SideBottom, dpSideWaist)

            ' Now calculate the length of the Sideseam
            gdFSideseamLength = dpTmpLeftLen + dpTmpRightLen

            'Now store the sideseam lengths
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' ******************************************************************************************************
            ' RIGHT SIDE THIS IS DRAWN BEHINT THE FRONT SO THE PEN COLOR SHOULD BE THE SAME COLOR AS THE FRONT
            ' Set current layer to FRONT BASE for torso and also set the pen color
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = SIDE_RIGHT

            ' Determine the shoulder and neckpoint guides
            ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
            CalculateFrontRightSidePoints()

            ' Add the upper CF darts here
            DrawBustPt()

            ' draw the FRONT POINT FOR THE RIGHT shoulder line
            DrawFrontShoulderLine(RNeckPt, RShoulderPt, RShoulderRight, RShoulderLeft)
            ' draw the front armhole by locating the midarmhole and Bust points
            DrawFrontArmhole(RNeckPt, RShoulderPt, FChest, RFArmDepth, RUarmMid, RArmscyeTop, RArmscyeBottom, RLArmMid)

            ' Draw the SideSeam angle for the front left sleeve
            Call Locate(FArmDepth, dpSideSeam, gdFSideseamLength, dpSideSeam)

            Call Locate(dpSideSeam, dpSideWaist, FWaist * 2, dpSideWaist)

            If udtSetting.SeamAll > 0 Then Call AddSeams(FRONT, colUFront, True)

            ' Draw the front right side of the sheath pattern as required
            ' Changed to drawstyletext 09/01/2015
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"

            Call DrawStyleText(dpP0, FRONT)
        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also sets the left hip, mid-hip and hem points and gdFSideseamLength before mirroring.
    ''' FArmDepth, SideTop, SideBottom, the armhole points and the dart points must be in place
    ''' first.
    ''' </summary>
    Private Sub CalculateFrontRightSidePoints()
        ' Purpose: RIGHT SIDE POINTS FOR THE FRONT LEFT FRONT TORSO
        ' The Waist is pulled in for the sheath on this side
        ' 05/05/2021
        If udtStyle.WaistFit = gbFitClose Then
            ' In close fit, FDarts 1 and 2 put the waist under the lower dart leg. All other dart
            ' styles make the sideseam vertical from the armdepth.
            Select Case udtStyle.FDarts
                Case 1, 2
                    FSideWaist.X = SideBottom.X
                Case Else
                    FSideWaist.X = FArmDepth.X
            End Select

            FSideHip.X = FSideWaist.X
        Else
            FSideHip.X = -FHip
        End If
        FSideHip.Y = -udtSetting.HipDepth

        FMidHip.X = FSideHip.X
        ' FMidHip, 1/4 off the hip point, is the middle point of the waist-to-hip curve.
        FMidHip.Y = FSideHip.Y + 0.25

        Select Case udtStyle.HemlineSweep
            Case gbSweepGreater
                ' A greater sweep moves the hem out by HemFlare. FSideHip.X = -10 and HemFlare 2
                ' give -12.
                FSideHem.X = FSideHip.X - udtSetting.HemFlare
            Case Else
                FSideHem.X = FSideHip.X
        End Select
        FSideHem.Y = FrontFinLength

        ' Store the front sideseam length
        gdFSideseamLength = LINELENGTH(FArmDepth, SideTop) + LINELENGTH(SideBottom, FSideWaist)

        ' Determine the points needed for the right side of armhole from ShoulderRightTo Armdepth
        RNeckPt.X = -NeckPt.X
        RNeckPt.Y = NeckPt.Y
        RShoulderPt.X = -ShoulderPt.X
        RShoulderPt.Y = ShoulderPt.Y
        RArmscyeTop.X = -ArmscyeTop.X
        RArmscyeTop.Y = ArmscyeTop.Y

        ' 07/13/2021
        RArmscyeBottom.X = -ArmscyeBottom.X
        RArmscyeBottom.Y = ArmscyeBottom.Y
        RFArmDepth.X = -FArmDepth.X
        RFArmDepth.Y = FArmDepth.Y
        RFSideWaist.X = -FSideWaist.X
        RFSideWaist.Y = FSideWaist.Y

        RFUDartPoint.X = -FUDartPoint.X
        RFUDartPoint.Y = FUDartPoint.Y

        ' These points are changed because they are reversed from the back
        RUarmMid.X = -UarmMid.X
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -LArmMid.X
        RLArmMid.Y = LArmMid.Y

        ' 10/18/2021  These points are changed because they are reversed from the back
        RSideTop.X = -SideTop.X
        RSideTop.Y = SideTop.Y
        RSideBottom.X = -SideBottom.X
        RSideBottom.Y = SideBottom.Y

        RSideDartCenter.X = -SideDartCenter.X
        RSideDartCenter.Y = SideDartCenter.Y
        RSideDartPt.X = -SideDartPt.X
        RSideDartPt.Y = SideDartPt.Y

        ' Determine the points needed for the right side skirt
        If udtStyle.WaistFit = gbFitClose Then
            RFSideHip.X = RFSideWaist.X
        Else
            ' The right hip X is +FHip, the mirror of -FHip on the left.
            RFSideHip.X = FHip
        End If
        RFSideHip.Y = -udtSetting.HipDepth
        RFMidHip.X = RFSideHip.X
        RFMidHip.Y = RFSideHip.Y + 0.25
        ' Math.Abs keeps the right hem positive, so -12 gives 12.
        RFSideHem.X = Math.Abs(FSideHem.X)
        RFSideHem.Y = FrontFinLength
    End Sub

    ''' <summary>
    ''' Fills the R-prefixed back points by reflecting the left-back points about centre back at X =
    ''' -gdBodyWidth. It also sets the left skirt hip and hem points. BNeckPt, ShoulderPt, the
    ''' armhole points, BArmDepth, BSideWaist and CbNeckPt must be set first.
    ''' </summary>
    Private Sub CalculateBackLeftSidePoints()
        ' Changed 3/19/2017 The back cb and side hip line are the same with only 3/8 waist 0 hem
        ' LOCATE THE SKIRT SIDEHIP AND SIDEHEM POINTS  - 01/03/2017
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        ' The hem X equals the hip X, so the back skirt side runs vertical.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        ' CbHem sits straight below the CB neck point at the back finished length.
        CbHem.X = CbNeckPt.X
        CbHem.Y = BackFinLength

        Dim dRightBackNeckX, dRightBackShoulderX, dRightBackArmscyeTopX As Double
        Dim dRightBackUArmx, dRightBackLArmx, dRightBackSideWaist As Double

        dRightBackNeckX = gdBodyWidth - Math.Abs(BNeckPt.X)
        dRightBackShoulderX = gdBodyWidth - Math.Abs(ShoulderPt.X)
        dRightBackArmscyeTopX = gdBodyWidth - Math.Abs(ArmscyeTop.X)
        dRightBackUArmx = gdBodyWidth - Math.Abs(UarmMid.X)
        dRightBackLArmx = gdBodyWidth - Math.Abs(LArmMid.X)
        dRightBackSideWaist = gdBodyWidth - Math.Abs(BSideWaist.X)

        ' Draw the next group of points
        RNeckPt.X = -(gdBodyWidth + dRightBackNeckX)
        RNeckPt.Y = BNeckPt.Y
        RShoulderPt.X = -(gdBodyWidth + dRightBackShoulderX)
        RShoulderPt.Y = ShoulderPt.Y
        RBArmDepth.X = -(gdBodyWidth + BChest)
        RBArmDepth.Y = BArmDepth.Y

        ''LOCATE THE SIDEWAIST AND SIDEHIP  POINTS
        If udtStyle.WaistFit = gbFitClose Then
            ' Close fit gives a vertical right sideseam from the armdepth point.
            RBSideWaist.X = RBArmDepth.X
        Else
            RBSideWaist.X = -(gdBodyWidth + dRightBackSideWaist)
        End If
        RBSideWaist.Y = BSideWaist.Y

        ' Draw the next group of points
        RArmscyeTop.X = -(gdBodyWidth + dRightBackArmscyeTopX)
        RArmscyeTop.Y = ArmscyeTop.Y
        RUarmMid.X = -(gdBodyWidth + dRightBackUArmx)
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -(gdBodyWidth + dRightBackLArmx)
        RLArmMid.Y = LArmMid.Y
    End Sub

    ''' <summary>
    ''' Overwrites NeckPt, TopWristPt.X, BottomWristPt.X and MidSidePt.X in place and leaves their Y
    ''' values unchanged.
    ''' </summary>
    Private Sub CalculateDolmanBackLeftSidePoints()
        ' Semetric the Points for right side for the left side
        Dim dNeckRduce, dNeckRduceLen, dUnderOffset, dSideWaistOffset As Double

        ' First neck depth reduction for a better starting point
        dNeckRduce = gdBodyWidth - Math.Abs(gdpBNeckPt.X)
        ' DOLMAN LEFT SLEEVE LENGTH IS SEWN IN 04/14/2021
        ' Sleeve length to be sewn onto the rigth side is sleeve length + dNeckRduce - 1/8
        dNeckRduceLen = LINELENGTH(NeckPt, TopWristPt)

        ' Fixed Dolman UnderarmSeam
        ' STORE THE UNDERARM SEAM HIP AND SIDE WAIST POINTS AND CREATE THE LEFT SIDE IF IT EXISTS
        dUnderOffset = gdBodyWidth - Math.Abs(MidSidePt.X)
        dSideWaistOffset = gdBodyWidth - Math.Abs(BSideWaist.X)

        NeckPt.X = -(gdBodyWidth + dNeckRduce)
        NeckPt.Y = gdpBNeckPt.Y

        ' NOTE that the width of the wristpoint was shortern to 1/8 less when sewn onto the compensate for
        ' Find the the difference between the wrist length and neck depth
        TopWristPt.X = -(gdBodyWidth + dNeckRduceLen + dNeckRduce)
        BottomWristPt.X = TopWristPt.X

        ' Find the mid side pt
        MidSidePt.X = -(gdBodyWidth + dUnderOffset)

        RBArmDepth.X = -(gdBodyWidth + BChest)
        RBArmDepth.Y = BArmDepth.Y
        RBSideWaist.X = -(gdBodyWidth + dSideWaistOffset)
        RBSideWaist.Y = BSideWaist.Y

    End Sub

End Module
