' Drafts the Deco Sheath skirt and yoke pieces. Each public sub reads measurements from udtSetting
' and style choices from udtStyle, derives hip, hem, dart and pleat points, and draws them as
' lines, arcs and markings on the CAD layer chosen by GetLayer or SetLayer. The module-level
' Point2d fields are shared scratch values that the subs overwrite as they run. The double-yoke
' skirt subs must run first: they store gdFYokeLength or gdBYokeLength, draw and separate the
' skirt, and then call the private yoke sub that reuses that length for its scallop spacing.
' Several subs also write shared totals such as gdFHemline, gdBHemline, gdBeltLength and
' gdFacingLength.
Option Strict Off
Option Explicit On
Module modDecoSheathSkirts
	
	'These subs are part of Deco Sheath
	
	
	
	Dim FCenterHem As Point2d
	''' <summary>
	''' Module-level scratch values shared by every sub below; each drafting sub writes the ones it
	''' uses, so after a call they hold that sub's last results.
	''' </summary>
	Dim BCenterHem As Point2d
	
	Dim FSideWaist As Point2d
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	
	''' <summary>
	''' Upper and lower dart points, filled by GetFrontDartPoint and GetBackDartPoint in the
	''' gathered-side subs; only the lower point is used, as the anchor of the gather line and the
	''' princess seam.
	''' </summary>
	Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim BLDartPoint As Point2d
	
	Dim FMidHip As Point2d
	Dim BMidHip As Point2d
	Dim FSideHip As Point2d
	''' <summary>
	''' LegLength is reused as a temporary distance: a seam length handed to LinePt in the flared
	''' skirt, and the dart-to-hip distance that scales the gather offset.
	''' </summary>
	Dim LegLength As Double
	Dim CfHem As Point2d
	Dim CbHem As Point2d
	Dim dAngle As Double
	Dim FSideHem As Point2d
	Dim BSideHem As Point2d
	Dim BSideHip As Point2d
    Dim BSideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim FExtension As Double
    Dim BExtension As Double
	

	''' <summary>
	''' Scallop control points along the yoke lines; in the double-yoke skirt subs LocateMid later
	''' overwrites P0Center and P1Center to mark the pleat centers.
	''' </summary>
	Dim P0Center As Point2d
	Dim P1Center As Point2d
	Dim P2Center As Point2d
	''' <summary>
	''' Hem ends of the two edges of each pleat, used for the pleat markings.
	''' </summary>
	Dim P0L As Point2d
	Dim P1L As Point2d
	Dim P0R As Point2d
	Dim P1R As Point2d
	Dim iLayerNum As Integer
	Dim colLayerColor As System.Drawing.Color
	
	
    ''' <summary>
    ''' Draws the front flapper side panel: a step 6 units toward negative X from the side hip,
    ''' straight down to a hem FrontHemDepth past the center-front hem level, and back across to
    ''' CfHem. For FSideHip.X = -10 the step ends at X = -16.
    ''' </summary>
    Friend Sub DressFlapperSkirtFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetDropFrontWaistHip(FSideWaist, FSideHip)

            'Draw side seam
            CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

            P0.X = FSideHip.X - 6
            P0.Y = FSideHip.Y
            FSideHem.X = P0.X
            FSideHem.Y = CfHem.Y - udtSetting.FrontHemDepth

            ' The side seam starts at the global gdpFSideWaist, not at the FSideWaist just
            ' returned by GetDropFrontWaistHip.
            AddLineBP(gdpFSideWaist, FSideHip)
            FilledRectangleMarking(FSideHip)

            AddLineBP(P0, FSideHip)
            AddLineBP(P0, FSideHem)
            ' dpP0 is the corner straight under the side hip at the center-front hem level; it
            ' joins the lowered side hem to CfHem.
            dpP0.X = FSideHip.X
            dpP0.Y = CfHem.Y
            AddLineBP(FSideHem, dpP0)
            AddLineBP(CfHem, dpP0)

        Catch ex As System.Exception
            ' The error is reported with the method name and the sub ends; segments already added
            ' stay in the drawing.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the flapper panel: the step goes 6 units toward positive X, and the hem
    ''' depth is read from udtSetting.FrontHemDepth, as on the front. There is no Try block, so
    ''' exceptions reach the caller.
    ''' </summary>
    Friend Sub DressFlapperSkirtBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetDropBackWaistHip(BSideWaist, BSideHip)

        'Draw side seam
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        P0.X = BSideHip.X + 6
        P0.Y = BSideHip.Y
        BSideHem.X = P0.X
        BSideHem.Y = CbHem.Y - udtSetting.FrontHemDepth

        AddLineBP(gdpBSideWaist, BSideHip)
        FilledRectangleMarking(BSideHip)

        AddLineBP(P0, BSideHip)
        AddLineBP(P0, BSideHem)
        dpP0.X = BSideHip.X
        dpP0.Y = CbHem.Y
        AddLineBP(BSideHem, dpP0)
        AddLineBP(CbHem, dpP0)
    End Sub
	
	''' <summary>
	''' Draws a flared front skirt in two panels. The parameters FUDartPoint and FSideWaist shadow
	''' the module fields of the same names, so this sub reads only the values passed in and leaves
	''' those fields unchanged.
	''' </summary>
	Friend Sub SheathXYokeFlaredSkirtFront(ByVal FUDartPoint As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Try
            ' The side hip is placed FHip toward negative X at the hip depth; FHip 9 and HipDepth
            ' 8 give (-9, -8).
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            GetLayer(iLayerNum, colLayerColor, 7)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' dAngle is the HemFlare setting converted by INCHtoRAD for the waist-to-hem side
            ' line; the same angle later turns the center panel seam.
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)

            ' LegLength keeps the waist-to-hem distance so LinePt places the new FSideHem at that
            ' same length from the waist, turned by -dAngle.
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

            'Locates the hem center point
            FCenterHem.X = CfHem.X - 0.25
            ' FCenterHem starts 0.25 toward negative X from CfHem as a seed; LocateMidArc then
            ' overwrites it from CfHem and the swung FSideHem.
            FCenterHem.Y = CfHem.Y

            LocateMidArc(CfHem, FCenterHem, FSideHem, FCenterHem)

            AddLineBP(FSideWaist, FSideHem)
            AddLineBP(FUDartPoint, FCenterHem)
            ' dpP0, again 0.25 in from the arc start, is the middle argument of the side-panel hem
            ' arc.
            dpP0.X = FCenterHem.X - 0.25
            dpP0.Y = FCenterHem.Y
            AddArcBP(FCenterHem, dpP0, FSideHem)

            ' gdFHemline is reset to the side-panel arc length here and then has the center-panel
            ' arc added, so it ends as the sum of both hem arcs.
            gdFHemline = LENGTHOFARC(FCenterHem, dpP0, FSideHem)
            ' GetLayer 3 holds the center panel; its seam from FUDartPoint is turned by the same
            ' -dAngle, which moves FCenterHem a second time.
            GetLayer(iLayerNum, colLayerColor, 3)
            LegLength = LINELENGTH(FUDartPoint, FCenterHem)
            LinePt(FUDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)

            AddLineBP(FUDartPoint, FCenterHem)
            dpP0.X = CfHem.X - 0.25
            dpP0.Y = CfHem.Y
            AddArcBP(CfHem, dpP0, FCenterHem)
            gdFHemline = gdFHemline + LENGTHOFARC(CfHem, dpP0, FCenterHem)
        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
	
	''' <summary>
	''' Draws the front of a skirt gathered at the side: a line at hip depth runs from the lower
	''' dart point out by GatherOffset times the dart-to-hip distance, and the side hem drops
	''' straight down from its end.
	''' </summary>
	Friend Sub SheathGatheredSideSkirtFront(ByVal FSideWaist As Point2d)
		
		Dim GatherOffset As Double
		' SkirtGathers of 1.5 gives an offset of 1, so P0 lies one dart-to-hip distance beyond the
		' dart point; 0 puts P0 on the dart point.
		GatherOffset = udtSetting.SkirtGathers / 1.5
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            ' GetFrontDartPoint fills the module dart points; only the lower one is read here.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            ' Called after FSideHip is set above, so the hemline is computed from this sub's hip.
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' gdBeltLength is assigned, not added to, so after each call it holds this front
            ' dart-to-hip distance.
            gdBeltLength = LINELENGTH(FLDartPoint, FSideHip)
            LegLength = LINELENGTH(FLDartPoint, FSideHip)

            ' LegLength is measured from the lower dart point to the hip.
            ' With SkirtGathers = 3 the offset is 2, so P0 sits 2 × LegLength left of the
            ' lower dart point.
            P0.X = FLDartPoint.X - (LegLength * GatherOffset)
            P0.Y = FSideHip.Y
            P1.X = FLDartPoint.X
            P1.Y = P0.Y

            ' The hip moves 1 in Y only after P0 and P1 have copied its old Y, so the side seam
            ' ends 1 above the gather line while the gather line stays at hip depth.
            FSideHip.Y = FSideHip.Y + 1
            ' The side end of the hem takes P0.X and keeps the Y from CalcFrontSkirtHemline, so
            ' the side seam below the gather line is vertical.
            FSideHem.X = P0.X

            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(P1, FSideHip)
            AddLineBP(P1, P0)
            CircleMarking(P1)
            FilledRectangleMarking(FSidehip)
            FilledRectangleMarking(P0)
            AddLineBP(P0, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
	
	''' <summary>
	''' Back counterpart of the gathered-side skirt, with P0 toward positive X from the back lower
	''' dart point. The dart-to-hip distance is added to gdFacingLength, so repeated calls keep
	''' increasing that total; there is no Try block.
	''' </summary>
	Friend Sub SheathGatheredSideSkirtBack(ByVal BSideWaist As Point2d)
		
		Dim GatherOffset As Double
		GatherOffset = udtSetting.SkirtGathers / 1.5

        GetLayer(iLayerNum, colLayerColor, 2)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        BSideHip.X = BSideWaist.X
        BSideHip.Y = -udtSetting.HipDepth
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        LegLength = LINELENGTH(BLDartPoint, BSideHip)
        gdFacingLength = gdFacingLength + LegLength

        P0.X = BLDartPoint.X + (LegLength * GatherOffset)
        P0.Y = BSideHip.Y
        P1.X = BLDartPoint.X
        P1.Y = BSideHip.Y
        ' As on the front, the hip Y moves by 1 only after the gather points have copied it.
        BSideHip.Y = BSideHip.Y + 1
        BSideHem.X = P0.X

        AddLineBP(BSideWaist, BSideHip)
        AddLineBP(P0, BSideHem)
        AddLineBP(P1, BSideHip)
        AddLineBP(P1, P0)
        RectangleMarking(BSidehip)
        RectangleMarking(P0)
        CircleMarking(P1)
        SkirtBackHemShapes(CbHem, BSideHem)
    End Sub
	
	''' <summary>
	''' Princess-seam version of the gathered-side front. It draws two pieces that share the seam
	''' from FLDartPoint down to FCenterHem: under GetLayer 7 with the left waist dart and side hip,
	''' under GetLayer 1 with the right dart, gather line and hem.
	''' </summary>
	Friend Sub SheathPrincessGatheredSideSkirtFront(ByVal FSideWaist As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)
		
		Dim GatherOffset As Double
		GatherOffset = udtSetting.SkirtGathers / 1.5
        Try
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FSideHip.X = FSideWaist.X
            FSideHip.Y = - udtSetting.HipDepth
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            gdBeltLength = LINELENGTH(FLDartPoint, FSideHip)
            LegLength = LINELENGTH(FLDartPoint, FSideHip)

            P0.X = FLDartPoint.X - (LegLength * GatherOffset)

            P0.Y = FSideHip.Y
            P1.X = FLDartPoint.X
            P1.Y = P0.Y

            ' FCenterHem sits straight below the lower dart point on the hip line, so the shared
            ' seam is vertical; unlike the plain gathered sub, the hip is not moved by 1 here.
            FSideHem.X = P0.X
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = P0.Y

            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(FSideWaist, FSideHip)
            FilledRectangleMarking(FSidehip)
            CircleMarking(FCenterHem)
            'Left dart
            AddLineBP(WaistLeftDart, FLDartPoint)
            AddLineBP(FLDartPoint, FCenterHem)
            AddLineBP(FCenterHem, FSidehip)

            'Right dart
            GetLayer(iLayerNum, colLayerColor, 1)
            AddLineBP(WaistRightDart, FLDartPoint)
            AddLineBP(FLDartPoint, FCenterHem)
            AddLineBP(P1, P0)
            CircleMarking(P1)
            FilledRectangleMarking(P0)
            AddLineBP(P0, FSideHem)
            DrawHemline(CfHem, FSidehem)
            ' The straight hem seam is drawn only when a seam allowance is set.
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemline(FSidehem)
        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
	
	''' <summary>
	''' Back princess version: GetLayer 8 holds the piece with the right waist dart and side hip,
	''' GetLayer 2 the piece with the left dart, gather line and hem, and both contain the
	''' BLDartPoint to BCenterHem seam. The dart-to-hip distance is added to gdFacingLength.
	''' </summary>
	Friend Sub SheathPrincessGatheredSideSkirtBack(ByVal BSideWaist As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)
		
		Dim GatherOffset As Double
		GatherOffset = udtSetting.SkirtGathers / 1.5
		
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		BSideHip.X = BSideWaist.X
		BSideHip.Y = -udtSetting.HipDepth
		CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
		
		
		LegLength = LINELENGTH(BLDartPoint, BSideHip)
		gdFacingLength = gdFacingLength + LegLength
		
		' With SkirtGathers 3 and a dart-to-hip distance of 2, P0.X = BLDartPoint.X + 4.
		P0.X = BLDartPoint.X + (LegLength * GatherOffset)
		P0.Y = BSideHip.Y
		P1.X = BLDartPoint.X
		P1.Y = P0.Y
		
		
		BSideHem.X = P0.X
		BCenterHem.X = BLDartPoint.X
		BCenterHem.Y = P0.Y
		
		GetLayer(iLayerNum, colLayerColor, 8)
		AddLineBP(BSideWaist, BSideHip)
		RectangleMarking(BSideHip)
        CircleMarking(BCenterHem)
		
		'Right dart
		AddLineBP(WaistRightDart, BLDartPoint)
		AddLineBP(BLDartPoint, BCenterHem)
		AddLineBP(BCenterHem, BSideHip)
		
		'Left dart
		GetLayer(iLayerNum, colLayerColor, 2)
		AddLineBP(WaistLeftDart, BLDartPoint)
		AddLineBP(BLDartPoint, BCenterHem)
		AddLineBP(P0, BSideHem)
		AddLineBP(P1, P0)
		RectangleMarking(P0)
		CircleMarking(P1)
		DrawHemline(CbHem, BSideHem)
		If udtSetting.SeamAll > 0 Then DrawStraightBackHemline(BSideHem)
		
	End Sub
	
    ''' <summary>
    ''' Draws the skirt front under a double yoke. It draws a center panel dWidth wide, a top edge
    ''' of three scallops with two pleat openings of 2 × dWidth inserted, pleat markings to the hem,
    ''' and the side and hem. It then stores gdFYokeLength and gdFHemline, labels and separates
    ''' layer 108, and calls SheathDecoDoubleYokeFront.
    ''' </summary>
    Friend Sub SheathDecoDoubleYokeSkirtFront()

        Dim dPleatBase As Double
        Dim Pleat As Double

        'WaistFit = 0
        'Waistband = 1
        'DeepYoke = 2
        Dim dWidth As Double = udtSetting.PleatWidth

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' GetDropFrontWaistHip fills FSideHip; the skirt's top edge is placed from its Y.
            GetDropFrontWaistHip(FSideWaist, FSideHip)

            CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
            GetExtensions(FExtension, BExtension)

            Dim dTemp As Double = udtSetting.LYokeDepth
            Dim Point1 As New Point2d With {
                .X = 0,
                .Y = 0
            }
            ' Point3 is the skirt's top edge at center front, half of LYokeDepth past the hip; a
            ' hip Y of -8 and LYokeDepth 4 give -10. Point4 is the same edge at the side.
            Dim Point3 As New Point2d With {
                .X = Point1.X,
                .Y = FSideHip.Y - (dTemp / 2)
            }

            Dim Point4 As New Point2d With {
                .X = FSideHip.X,
                .Y = Point3.Y
            }
            ' Saved for SheathDecoDoubleYokeFront, which spaces its scallops with it.
            gdFYokeLength = LINELENGTH(Point3, Point4)

            DrawCF(Point3, CfHem)

            'draw waist seamline
            dpP0.X = Point3.X + dWidth
            ' The center panel is dWidth wide toward positive X and runs from Point3 down to
            ' CfHem.
            dpP0.Y = Point3.Y
            AddLineBP(Point3, dpP0)

            'draw center panel seam
            dpP1.X = Point3.X + dWidth
            dpP1.Y = CfHem.Y
            DrawHemline(CfHem, dpP1)
            DrawMarkings(dpP0, dpP1)

            ' With a seam allowance set, the center panel gets vertical seam marks at both ends
            ' and a second hem line HemWidth from the hem.
            If udtSetting.SeamAll > 0 Then
                DrawVerticalCenterSeams(dpP0, udtSetting.SeamAll, True, 1)
                DrawVerticalCenterSeams(dpP1, udtSetting.HemWidth, False, 1)
                dpP0.X = Point3.X
                dpP0.Y = CfHem.Y - udtSetting.HemWidth
                dpP1.X = Point3.X + dWidth
                dpP1.Y = CfHem.Y - udtSetting.HemWidth
                DrawHemline(dpP0, dpP1)
            End If
            ' The scallops split the yoke length in roughly thirds: for a length of 12 the
            ' distances given for P0 and P1 are 3.96 and 7.92, and for the centers 1.98, 5.94 and
            ' 9.90.
            dPleatBase = gdFYokeLength * 0.33

            ' PanelStyle 2 draws rounded scallops with their centers shifted -1 in Y; any other
            ' value draws pointed scallops of straight lines with centers shifted +2.
            Select Case udtStyle.PanelStyle
                Case 2
                    Pleat = 1
                Case Else
                    Pleat = 2
            End Select
            Locate(Point3, Point4, dPleatBase, P0)
            Locate(Point3, Point4, dPleatBase * 2, P1)

            Locate(Point3, Point4, dPleatBase / 2, P0Center)
            Locate(Point3, Point4, dPleatBase * 2 - (dPleatBase / 2), P1Center)
            Locate(Point3, Point4, dPleatBase * 2 + (dPleatBase / 2), P2Center)

            'arcs for Arc and Line version
            Select Case udtStyle.PanelStyle
                Case 2
                    P0Center.Y = P0Center.Y - Pleat
                    P1Center.Y = P1Center.Y - Pleat
                    P2Center.Y = P2Center.Y - Pleat
                    ' Opening the pleats shifts every point after them toward negative X: P1 and
                    ' P1Center by one pleat (2 × dWidth), P2Center and Point4 by two. With dWidth
                    ' 1 and Point4 at -12, P0 stays at -3.96, P1 moves to -9.92 and Point4 to -16;
                    ' the straight P0–dpP0 and P1–dpP0 segments are the openings.
                    P1.X = P1.X - (dWidth * 2)
                    P1Center.X = P1Center.X - (dWidth * 2)
                    P2Center.X = P2Center.X - (dWidth * 4)
                    Point4.X = Point4.X - (dWidth * 4)
                    AddArcBP(Point3, P0Center, P0)
                    dpP0.X = P0.X - (dWidth * 2)
                    dpP0.Y = P0.Y
                    AddLineBP(P0, dpP0)
                    AddArcBP(dpP0, P1Center, P1)
                    dpP0.X = P1.X - (dWidth * 2)
                    dpP0.Y = P1.Y
                    AddLineBP(P1, dpP0)
                    AddArcBP(dpP0, P2Center, Point4)

                Case Else

                    ' The same shifts as the arc case; here each scallop is two straight lines
                    ' through its shifted center.
                    P0Center.Y = P0Center.Y + Pleat
                    P1Center.Y = P1Center.Y + Pleat
                    P2Center.Y = P2Center.Y + Pleat
                    P1.X = P1.X - (dWidth * 2)
                    P1Center.X = P1Center.X - (dWidth * 2)
                    P2Center.X = P2Center.X - (dWidth * 4)
                    Point4.X = Point4.X - (dWidth * 4)
                    AddLineBP(Point3, P0Center)
                    AddLineBP(P0Center, P0)

                    dpP0.X = P0.X - (dWidth * 2)
                    dpP0.Y = P0.Y
                    AddLineBP(P0, dpP0)
                    AddLineBP(dpP0, P1Center)
                    AddLineBP(P1Center, P1)

                    dpP0.X = P1.X - (dWidth * 2)
                    dpP0.Y = P1.Y
                    AddLineBP(P1, dpP0)
                    AddLineBP(dpP0, P2Center)
                    AddLineBP(P2Center, Point4)
            End Select

            'pleat markings
            P0R.X = P0.X
            ' Each pleat is marked by its edge at P0 and a second edge 2 × dWidth further toward
            ' negative X, both run down to the hem.
            P0R.Y = CfHem.Y
            DrawMarkings(P0, P0R)

            dpP0.X = P0.X - (dWidth * 2)
            dpP0.Y = P0.Y
            P0L.X = dpP0.X
            P0L.Y = CfHem.Y
            DrawMarkings(P0L, dpP0)

            ' LocateMid, given the pleat's two hem ends, overwrites P0Center, which is no longer
            ' needed as a scallop center; the pleat center line then runs from it up to the top
            ' edge at the same X.
            LocateMid(P0R, P0L, P0Center)
            dpP0.X = P0Center.X
            dpP0.Y = P0.Y
            DrawPleatCenter(P0Center, dpP0)

            P1R.X = P1.X
            P1R.Y = CfHem.Y
            DrawMarkings(P1, P1R)

            dpP0.X = P1.X - (dWidth * 2)
            dpP0.Y = P1.Y
            P1L.X = dpP0.X
            P1L.Y = CfHem.Y
            DrawMarkings(P1L, dpP0)

            LocateMid(P1R, P1L, P1Center)

            dpP0.X = P1Center.X
            dpP0.Y = P1.Y
            DrawPleatCenter(P1Center, dpP0)

            ' The side seam drops straight from the shifted Point4, so the hem is wider than the
            ' yoke by the two pleats.
            FSideHem.X = Point4.X
            FSideHem.Y = CfHem.Y
            AddLineBP(Point4, FSidehem)

            DrawHemline(FSideHem, CfHem)
            ' gdFHemline is replaced, not added to: the straight hem length plus gdFHemlineExt.
            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            If udtSetting.SeamAll > 0 Then DrawStraightFrontHemline(FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The label goes at X -6, 2 below the top edge, on layer 108, and SeparatePieces is
            ' given that layer with offset (0, -8) before the yoke is drawn.
            dpP0.X = -6
            dpP0.Y = Point3.Y - 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 108)

            dpP0.X = 0
            dpP0.Y = -8
            SeparatePieces(108, dpP0)
            ' Must come last: the yoke sub reads the gdFYokeLength stored above.
            SheathDecoDoubleYokeFront()
        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
	
    ''' <summary>
    ''' Back counterpart on layer 112. It starts at X = -gdBodyWidth and opens the pleats toward
    ''' positive X, so each dWidth shift has the opposite sign from the front. It stores
    ''' gdBYokeLength and gdBHemline, then calls SheathDecoDoubleYokeBack, which reads
    ''' gdBYokeLength.
    ''' </summary>
    Friend Sub SheathDecoDoubleYokeSkirtBack()

        Dim dPleatBase As Double
        Dim Pleat As Double

        'WaistFit = 0
        'Waistband = 1
        'DeepYoke = 2
        Dim dWidth As Double = udtSetting.PleatWidth

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetDropBackWaistHip(BSideWaist, BSideHip)

        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        GetExtensions(FExtension, BExtension)

        Dim dTemp As Double = udtSetting.LYokeDepth
        Dim Point1 As New Point2d With {
            .X = -gdBodyWidth,
            .Y = 0
        }
        Dim Point3 As New Point2d With {
            .X = Point1.X,
            .Y = BSideHip.Y - (dTemp / 2)
        }

        Dim Point4 As New Point2d With {
            .X = BSideHip.X,
            .Y = Point3.Y
        }

        ' gdBYokeLength is the width of the top edge before the pleat shifts; the back yoke sub
        ' spaces its scallops with it.
        gdBYokeLength = LINELENGTH(Point3, Point4)
        dPleatBase = gdBYokeLength * 0.33

        ' As on the front, any PanelStyle other than 2 raises the scallop centers by 2.
        Select Case udtStyle.PanelStyle
            Case 2
                Pleat = 1
            Case Else
                Pleat = 2
        End Select

        Locate(Point3, Point4, dPleatBase, P0)
        Locate(Point3, Point4, dPleatBase * 2, P1)

        Locate(Point3, Point4, dPleatBase / 2, P0Center)
        Locate(Point3, Point4, dPleatBase * 2 - dPleatBase / 2, P1Center)
        Locate(Point3, Point4, dPleatBase * 2 + dPleatBase / 2, P2Center)

        ' DrawMarkings marks the center-back line from Point3 to the hem, where the front uses
        ' DrawCF.
        DrawMarkings(Point3, CbHem)

        'draw waist seamline
        dpP0.X = Point3.X - dWidth
        ' The center panel extends dWidth toward negative X, away from the side.
        dpP0.Y = Point3.Y
        AddLineBP(Point3, dpP0)
        'draw center panel seam
        dpP1.X = Point3.X - dWidth
        dpP1.Y = CbHem.Y
        DrawHemline(CbHem, dpP1)
        DrawMarkings(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            DrawVerticalCenterSeams(dpP0, udtSetting.SeamAll, True, 1)
            DrawVerticalCenterSeams(dpP1, udtSetting.HemWidth, False, 1)
            dpP0.X = Point3.X
            dpP0.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = Point3.X - dWidth
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemline(dpP0, dpP1)
        End If


        'arcs for Arc and Line version
        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - Pleat
                P1Center.Y = P1Center.Y - Pleat
                P2Center.Y = P2Center.Y - Pleat
                ' The shifts mirror the front: with dWidth 1, P1 and P1Center move +2, and
                ' P2Center and Point4 move +4.
                P1.X = P1.X + (dWidth * 2)
                P1Center.X = P1Center.X + (dWidth * 2)
                P2Center.X = P2Center.X + (dWidth * 4)
                Point4.X = Point4.X + (dWidth * 4)
                AddArcBP(Point3, P0Center, P0)
                dpP0.X = P0.X + (dWidth * 2)
                dpP0.Y = P0.Y
                AddLineBP(P0, dpP0)
                AddArcBP(dpP0, P1Center, P1)
                dpP0.X = P1.X + (dWidth * 2)
                dpP0.Y = P1.Y
                AddLineBP(P1, dpP0)
                AddArcBP(dpP0, P2Center, Point4)

            Case Else
                P0Center.Y = P0Center.Y + Pleat
                P1Center.Y = P1Center.Y + Pleat
                P2Center.Y = P2Center.Y + Pleat
                P1.X = P1.X + (dWidth * 2)
                P1Center.X = P1Center.X + (dWidth * 2)
                P2Center.X = P2Center.X + (dWidth * 4)
                Point4.X = Point4.X + (dWidth * 4)
                AddLineBP(Point3, P0Center)
                AddLineBP(P0Center, P0)
                dpP0.X = P0.X + (dWidth * 2)
                dpP0.Y = P0.Y
                AddLineBP(P0, dpP0)
                AddLineBP(dpP0, P1Center)
                AddLineBP(P1Center, P1)
                dpP0.X = P1.X + (dWidth * 2)
                dpP0.Y = P1.Y
                AddLineBP(P1, dpP0)
                AddLineBP(dpP0, P2Center)
                AddLineBP(P2Center, Point4)
        End Select

        'pleat markings
        P0R.X = P0.X
        P0R.Y = CbHem.Y
        DrawMarkings(P0, P0R)

        dpP0.X = P0.X + (dWidth * 2)
        dpP0.Y = P0.Y
        P0L.X = dpP0.X
        P0L.Y = CbHem.Y
        DrawMarkings(P0L, dpP0)
        LocateMid(P0R, P0L, P0Center)

        dpP0.X = P0Center.X
        dpP0.Y = P0.Y
        DrawPleatCenter(P0Center, dpP0)

        P1R.X = P1.X
        P1R.Y = CbHem.Y
        DrawMarkings(P1, P1R)

        dpP0.X = P1.X + (dWidth * 2)
        dpP0.Y = P1.Y
        P1L.X = dpP0.X
        P1L.Y = CbHem.Y
        DrawMarkings(P1L, dpP0)

        LocateMid(P1R, P1L, P1Center)
        dpP0.X = P1Center.X
        dpP0.Y = P1.Y
        DrawPleatCenter(P1Center, dpP0)

        BSideHem.X = Point4.X
        BSideHem.Y = CbHem.Y
        AddLineBP(Point4, BSideHem)
        DrawHemline(BSideHem, CbHem)
        ' gdBHemline is replaced by the straight back hem length plus gdBHemlineExt.
        gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Point3.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' ArmholeType 7 places the back at gdBackXOffset; otherwise the offset grows with the
        ' pleats, so PleatWidth 1 gives X = -22.
        Select Case udtStyle.ArmholeType
            Case 7
                dpP0.X = gdBackXOffset
            Case Else
                dpP0.X = -(18 + udtSetting.PleatWidth * 4)
        End Select
        dpP0.Y = -8
        SeparatePieces(112, dpP0)
        SheathDecoDoubleYokeBack()
    End Sub
	
    ''' <summary>
    ''' Draws the two front yoke pieces that sit above the skirt. The first (GetLayer 1) runs from
    ''' the waist to the hip and has the scallop edge along the hip line. The second (GetLayer 9)
    ''' repeats that scallop edge on top and adds a matching one along its lower edge, half of
    ''' LYokeDepth past the hip. Its only caller in this module is the front skirt sub, after
    ''' gdFYokeLength is set.
    ''' </summary>
    Private Sub SheathDecoDoubleYokeFront()

        Dim dPleatBase As Double
        Dim Pleat As Double

        GetLayer(iLayerNum, colLayerColor, 1)

        GetDropFrontWaistHip(FSideWaist, FSideHip)
        'WaistFit = 0
        'Waistband = 1
        'DeepYoke = 2
        
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)		
		GetExtensions(FExtension, BExtension)
		
		Dim dTemp As Double
        dTemp = udtSetting.LYokeDepth
		
        Dim Origin As New Point2d With {
            .X = 0,
            .Y = 0
        }
        Dim Point3 As New Point2d With {
            .X = 0,
            .Y = FSideHip.Y - (dTemp / 2)
        }

        Dim Point2 As New Point2d With {
            .X = 0,
            .Y = FSideHip.Y
        }

        ' FMidHip, 0.25 above the side hip in Y, is the middle point of the side arc used unless
        ' WaistFit is 2.
        FMidHip.X = FSideHip.X
        FMidHip.Y = FSideHip.Y + 0.25

        Dim Point4 As New Point2d With {
            .X = FSideHip.X,
            .Y = Point2.Y
        }

        Dim Point5 As New Point2d With {
            .X = FSideHip.X,
            .Y = Point3.Y
        }
        ' CfHem is a module field; from here on it holds the yoke's lower edge rather than the
        ' skirt hem, and this sub does not read it again.
        CfHem.Y = Point3.Y

        GetLayer(iLayerNum, colLayerColor, 1)
        ' The center-front line of the upper piece runs from the waist origin to the hip line; its
        ' seam mark is added only with a seam allowance.
        DrawCF(Origin, Point2)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(Point2, udtSetting.SeamAll, False, 1.5)

        Select Case udtStyle.WaistFit
            Case 2
                AddLineBP(gdpFSideWaist, FSideHip)
            Case Else
                AddArcBP(gdpFSideWaist, FMidHip, FSideHip)
        End Select
        RectangleMarking(FSideHip)
        ' The yoke length is taken before the skirt's pleat shifts, so here the three scallops
        ' span the whole hip line from Point2 to Point4; for a length of 12 the last one spans
        ' about 4.08.
        dPleatBase = gdFYokeLength * 0.33

        Select Case udtStyle.PanelStyle
            Case 2
                Pleat = 1
            Case Else
                Pleat = 2
        End Select

        Locate(Point2, Point4, dPleatBase, P0)
        Locate(Point2, Point4, dPleatBase * 2, P1)

        Locate(Point2, Point4, dPleatBase / 2, P0Center)
        Locate(Point2, Point4, dPleatBase * 2 - dPleatBase / 2, P1Center)
        Locate(Point2, Point4, dPleatBase * 2 + dPleatBase / 2, P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - Pleat
                P1Center.Y = P1Center.Y - Pleat
                P2Center.Y = P2Center.Y - Pleat

                AddArcBP(Point2, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, Point4)

            Case Else
                P0Center.Y = P0Center.Y + Pleat
                P1Center.Y = P1Center.Y + Pleat
                P2Center.Y = P2Center.Y + Pleat

                AddLineBP(Point2, P0Center)
                AddLineBP(P0Center, P0)
                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)
                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, Point4)
        End Select

        ' The second piece reuses P0, P1 and the shifted centers still held from the hip line to
        ' draw its top edge, so both pieces share the same scallop curve.
        GetLayer(iLayerNum, colLayerColor, 9)
        DrawCF(Point2, Point3)
        If udtSetting.SeamAll > 0 Then
            DrawVerticalCenterSeams(Point2, udtSetting.SeamAll, True, 1.5)
            DrawVerticalCenterSeams(Point3, udtSetting.SeamAll, False, 1.5)
        End If
        ' Its side runs straight from the side hip to Point5 on the lower edge.
        AddLineBP(FSideHip, Point5)

        RectangleMarking(FSideHip)

        Select Case udtStyle.PanelStyle
            Case 2
                AddArcBP(Point2, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, Point4)

            Case Else
                AddLineBP(Point2, P0Center)
                AddLineBP(P0Center, P0)
                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)
                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, Point4)
        End Select

        ' The lower edge's scallops are located again along Point3 to Point5, which is parallel to
        ' the hip line and the same length, so they repeat the spacing half a yoke depth lower.
        Locate(Point3, Point5, dPleatBase, P0)
        Locate(Point3, Point5, dPleatBase * 2, P1)

        Locate(Point3, Point5, dPleatBase / 2, P0Center)
        Locate(Point3, Point5, dPleatBase * 2 - dPleatBase / 2, P1Center)
        Locate(Point3, Point5, dPleatBase * 2 + dPleatBase / 2, P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - Pleat
                P1Center.Y = P1Center.Y - Pleat
                P2Center.Y = P2Center.Y - Pleat

                AddArcBP(Point3, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, Point5)
            Case Else
                P0Center.Y = P0Center.Y + Pleat
                P1Center.Y = P1Center.Y + Pleat
                P2Center.Y = P2Center.Y + Pleat
                AddLineBP(Point3, P0Center)
                AddLineBP(P0Center, P0)
                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)
                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, Point5)
        End Select

        ' Seam allowances go on layers 131 and 133 only when SeamAll > 0; the label and
        ' SeparatePieces use layer 131 only.
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(133, colYSFront, True)

        dpP0.X = -3
        dpP0.Y = Point2.Y - 0.25
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        dpP0.X = 0
        dpP0.Y = -4

        ' Layer 131 is given offset (0, -4), half of the skirt's -8.
        SeparatePieces(131, dpP0)

    End Sub
			''' <summary>
			''' Back counterpart of the yoke sub. It starts at X = -gdBodyWidth, draws the back
			''' closure along center back, and spaces its scallops by gdBYokeLength.
			''' </summary>
			Private Sub SheathDecoDoubleYokeBack()

        Dim dPleatBase As Double
        Dim Pleat As Double

        GetLayer(iLayerNum, colLayerColor, 2)

        GetDropBackWaistHip(BSideWaist, BSideHip)

        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)

        'WaistFit = 0
        'Waistband = 1
        'DeepYoke = 2
        Dim dTemp As Double
        dTemp = udtSetting.LYokeDepth

        Dim Origin As New Point2d With {
            .X = -gdBodyWidth,
            .Y = 0
        }
        Dim Point3 As New Point2d With {
            .X = Origin.X,
            .Y = BSideHip.Y - (dTemp / 2)
        }
        Dim Point2 As New Point2d With {
            .X = Origin.X,
            .Y = BSideHip.Y
        }
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        Dim Point4 As New Point2d With {
            .X = BSideHip.X,
            .Y = Point2.Y
        }
        Dim Point5 As New Point2d With {
            .X = BSideHip.X,
            .Y = Point3.Y
        }
        ' As on the front, CbHem now holds the yoke's lower edge.
        CbHem.Y = Point3.Y
        GetLayer(iLayerNum, colLayerColor, 2)
        DrawAlternateBackClosure(Origin, Point2, False, False)
        ' The center-back seam mark is drawn only when a seam allowance is set and BClosure is 0.
        If udtSetting.SeamAll > 0 And udtStyle.BClosure = 0 Then DrawVerticalCenterSeams(Point2, udtSetting.SeamAll, False, 1)
        Select Case udtStyle.WaistFit
            Case 2  'Calc extension for dart press
                AddLineBP(gdpBSideWaist, BSideHip)
            Case Else
                AddArcBP(gdpBSideWaist, BMidHip, BSideHip)
        End Select

        RectangleMarking(BSideHip)
        ' The back yoke spaces its scallops by gdBYokeLength, set by the back skirt before it
        ' calls this sub.
        dPleatBase = gdBYokeLength * 0.33

        Select Case udtStyle.PanelStyle
            Case 2
                Pleat = 1
            Case Else
                Pleat = 2
        End Select

        Locate(Point2, Point4, dPleatBase, P0)
        Locate(Point2, Point4, dPleatBase * 2, P1)

        Locate(Point2, Point4, dPleatBase / 2, P0Center)
        Locate(Point2, Point4, dPleatBase * 2 - dPleatBase / 2, P1Center)
        Locate(Point2, Point4, dPleatBase * 2 + dPleatBase / 2, P2Center)


        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - Pleat
                P1Center.Y = P1Center.Y - Pleat
                P2Center.Y = P2Center.Y - Pleat

                ' Point4 has the same coordinates as BSideHip, so ending the last scallop at
                ' BSideHip gives the same curve that the second piece draws to Point4.
                AddArcBP(Point2, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, BSideHip)

            Case Else
                P0Center.Y = P0Center.Y + Pleat
                P1Center.Y = P1Center.Y + Pleat
                P2Center.Y = P2Center.Y + Pleat
                AddLineBP(Point2, P0Center)
                AddLineBP(P0Center, P0)
                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)
                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, BSideHip)
        End Select

        ' GetLayer 10 holds the second back yoke piece; its top edge reuses the scallop points
        ' computed on the hip line.
        GetLayer(iLayerNum, colLayerColor, 10)
        DrawCB(Point2, Point3)
        AddLineBP(BSideHip, Point5)
        RectangleMarking(BSideHip)
        If udtSetting.SeamAll > 0 Then
            DrawVerticalCenterSeams(Point2, udtSetting.SeamAll, True, 1)
            DrawVerticalCenterSeams(Point3, udtSetting.SeamAll, False, 1)
        End If
        Select Case udtStyle.PanelStyle
            Case 2
                AddArcBP(Point2, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, Point4)

            Case Else
                AddLineBP(Point2, P0Center)
                AddLineBP(P0Center, P0)
                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)
                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, Point4)
        End Select

        ' The lower back edge is spaced the same way along Point3 to Point5, both at the yoke's
        ' lower depth.
        Locate(Point3, Point5, dPleatBase, P0)
        Locate(Point3, Point5, dPleatBase * 2, P1)

        Locate(Point3, Point5, dPleatBase / 2, P0Center)
        Locate(Point3, Point5, dPleatBase * 2 - dPleatBase / 2, P1Center)
        Locate(Point3, Point5, dPleatBase * 2 + dPleatBase / 2, P2Center)

        Select Case udtStyle.PanelStyle
            Case 2
                P0Center.Y = P0Center.Y - Pleat
                P1Center.Y = P1Center.Y - Pleat
                P2Center.Y = P2Center.Y - Pleat
                AddArcBP(Point3, P0Center, P0)
                AddArcBP(P0, P1Center, P1)
                AddArcBP(P1, P2Center, Point5)
            Case Else
                P0Center.Y = P0Center.Y + Pleat
                P1Center.Y = P1Center.Y + Pleat
                P2Center.Y = P2Center.Y + Pleat
                AddLineBP(Point3, P0Center)
                AddLineBP(P0Center, P0)
                AddLineBP(P0, P1Center)
                AddLineBP(P1Center, P1)
                AddLineBP(P1, P2Center)
                AddLineBP(P2Center, Point5)
        End Select

        ' Layers 132 and 134 get seam allowances only when SeamAll > 0.
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(134, colYSBack, True)
        dpP0.X = Origin.X + 2
        dpP0.Y = Point2.Y - 0.25
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        ' The back yoke is placed at gdBackXOffset and 4 down, the same X the back skirt uses for
        ' ArmholeType 7.
        dpP0.X = gdBackXOffset
        dpP0.Y = -4

        SeparatePieces(132, dpP0)
    End Sub

End Module
