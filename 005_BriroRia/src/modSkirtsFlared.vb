' Drafts front and back skirt pattern pieces for several flared styles on the active CAD drawing:
' darted, gathered, pleated, bias-angled, A-line, yoked and elastic-waist. Each method fills the
' shared module points from GetDressSkirtDimensions or GetSkirtDimensions. It then turns side-seam
' points about a dart apex or side waist with LinePt to add flare or remove the dart, and draws
' the outline with AddLineBP and AddArcBP. It also stores waist and hem lengths in globals, adds
' seams and labels the piece. Front pieces go on layer 108 and back pieces on layer 112, and each
' back ends with SeparatePieces. Every value lives in module fields, so a method sees whatever the
' previous draft left in any field it does not assign itself.
#Region "Imports"

Imports System.Math

#End Region ' Imports

Module modSkirtsFlared

#Region "Private Fields"

    ''' <summary>
    ''' Scratch points used as arc middle points, grainline ends, reference verticals and label
    ''' anchors; each method reassigns them just before it uses them.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Receives the point one waistband width down the side curve for faced waists; it is then
    ''' passed to the faced-waist drawing routines.
    ''' </summary>
    Private LeftBot As Point2d
    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private SideBackHem As Point2d
    ''' <summary>
    ''' Outline points shared by all methods: filled by the dimension and hemline routines, then
    ''' moved in place by the rotations and Locate calls, so their values change during a draft.
    ''' </summary>
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    ''' <summary>
    ''' Set only by the gathered draft; it widens the piece by shifting the side waist and side hem
    ''' outward.
    ''' </summary>
    Private Gathers As Double
    ''' <summary>
    ''' Target waist seam lengths; LocatePtArc uses them to slide the side waist along the waist arc
    ''' until the arc has this length.
    ''' </summary>
    Private FWaist As Double
    Private BWaist As Double
    ''' <summary>
    ''' Filled by the dimension routines; the pleated drafts add it to the measured side-waist run
    ''' when they total the waist length.
    ''' </summary>
    Private BCwd As Double
    Private BDart As Double
    Private FDart As Double
    ''' <summary>
    ''' Scratch distance, used either as the radius kept by a LinePt rotation or as a length taken
    ''' off the finished length so the remaining seam comes out right.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' In the pleated drafts these are the side-seam allowance offsets; in the bias drafts P0 is
    ''' the rotated lower center point.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private FSideWaist As Point2d
    Private CenterHem As Point2d
    ''' <summary>
    ''' End of the hem-allowance line along the side seam, below the hem by HemWidth.
    ''' </summary>
    Private Int1 As Point2d
    Private RDart1 As Point2d
    Private RDart2 As Point2d
    Private LDart1 As Point2d
    Private LDart2 As Point2d
    Private DartPt1 As Point2d
    Private DartPt2 As Point2d
    ''' <summary>
    ''' Rotation angle in radians, from CalcAngle between dart legs or from INCHtoRAD of a flare
    ''' distance; fronts mostly pass -dAngle and backs +dAngle, because the pieces mirror each
    ''' other.
    ''' </summary>
    Private dAngle As Double
    Private FCwd As Double
    Private MidDart1 As Point2d

#End Region ' Private Fields

#Region "Public Methods - Flared Skirt Darted"

    ''' <summary>
    ''' Darted flared front: the single dart is closed by turning the side waist about the dart
    ''' apex, so no dart is drawn; the side seam then flares from a point set by FlareDepth compared
    ''' with HipDepth.
    ''' </summary>
    Friend Sub FlaredDartedSkirtFront()

        Dim dpFlarePt As Point2d

        Try
            ' Layer 108 groups every entity of the front piece; AddSeams and DrawStyleText later
            ' receive the same layer number.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Garment type 3 takes dress-skirt dimensions and 8 takes skirt dimensions; the two
            ' calls list the same fields in different orders to match each routine. Any other type
            ' skips both, so the fields keep the previous draft's values.
            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                            CbWaistPt, FSideHip, BSideHip, FWaist,
                                            BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                       BSideWaist, FSideHip, BSideHip, FCwd,
                                       BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            ' Gives the dart legs RDart1, LDart1 and the apex DartPt1 that the closing rotation
            ' below pivots on.
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Starts the side hem straight below the side hip at center-front hem height; the
            ' flare rotation and length adjustment below move it.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y

            ' Puts the apex HipDepth below the center-front waist; with waist Y 24 and HipDepth 8
            ' the apex sits at Y 16, since Y falls toward the hem at 0.
            DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)

            ' LinePt gets the point's current distance from the apex, so FSideWaist keeps its
            ' radius and only swings by the dart angle, closing the dart.
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            ' A middle point 0.25 left of center front at waist height gives the three-point waist
            ' arc a slight curve; LocatePtArc then resizes that arc to FWaist and writes the
            ' result back to FSideWaist.
            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y

            LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)

            ' Converts the HemFlare distance into the flare angle measured along the hip-to-hem
            ' line.
            dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)

            ' FlareDepth picks where flare starts: 0 flares the whole seam from the waist; below
            ' HipDepth starts on the side curve above the hip; equal starts at the hip; above
            ' keeps the hip curve and a straight run before flaring.
            If udtSetting.FlareDepth = 0 Then

                ' Swings the hem point about the hip by the flare angle, then Locate sets it
                ' SkirtFinLength - SsDrop from the side waist; for 24 and 0.5 that is 23.5 along
                ' the seam.
                LinePt(FSideHip, FSideHem, udtSetting.HipDepth, -dAngle, FSideHem)
                Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop, FSideHem)
                ' Closure style 15 marks the waist-to-hip opening with DrawMarkings and draws only
                ' hip to hem as boundary; every other style draws the whole side seam.
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                        AddLineBP(FSideHip, FSideHem)
                    Case Else
                        AddLineBP(FSideWaist, FSideHem)
                End Select
                ' Re-places the hip notch on the new straight seam, HipDepth from the waist, so
                ' the filled marker sits on the drawn line.
                Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

                ' A middle point 0.25 above the hip defines the side curve, and LocatePtArc finds
                ' the flare point FlareDepth along it from the side waist.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth,
                            dpFlarePt)

                AddLineBP(FSideWaist, dpFlarePt)
                ' A vertical from the flare point to hem height, turned by its own flare angle
                ' about the flare point, gives the flared hem direction.
                dpP1.X = dpFlarePt.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)

                LegLength = LINELENGTH(dpFlarePt, dpP1)
                LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                ' Subtracts the waist-to-flare run so the whole seam still totals SkirtFinLength -
                ' SsDrop; with 24, 0.5 and a 3 run the hem lands 20.5 beyond the flare point.
                LegLength = LINELENGTH(FSideWaist, dpFlarePt)
                Locate(dpFlarePt, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop - LegLength, FSideHem)
                AddLineBP(dpFlarePt, FSideHem)

                ' The notch goes HipDepth - LegLength past the flare point, so it stays HipDepth
                ' from the waist along the seam.
                Locate(dpFlarePt, FSideHem, udtSetting.HipDepth - LegLength, FSideHip)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

                ' Flare starts exactly at the hip, so the hip point serves as the flare point.
                dpFlarePt.X = FSideHip.X
                dpFlarePt.Y = FSideHip.Y

                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                    Case Else
                        AddLineBP(FSideWaist, FSideHip)
                End Select

                dpP1.X = dpFlarePt.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(dpFlarePt, dpP1)
                LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                ' The remaining hem length is measured from the hip, after the straight
                ' waist-to-hip chord.
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                Locate(dpFlarePt, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop - LegLength, FSideHem)
                AddLineBP(dpFlarePt, FSideHem)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

                ' The hip curve is drawn as an arc, then a straight run of FlareDepth - HipDepth
                ' below the hip; FlareDepth 12 with HipDepth 8 gives a 4-long run before the
                ' flare.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth -
                       udtSetting.HipDepth, dpFlarePt)
                AddLineBP(FSideHip, dpFlarePt)
                dpP1.X = dpFlarePt.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(dpFlarePt, dpP1)
                LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' The length already used is the arc plus the straight run, and the hem is placed
                ' so both plus the flared part equal SkirtFinLength - SsDrop.
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip) +
                            LINELENGTH(FSideHip, dpFlarePt)
                Locate(dpFlarePt, FSideHem, udtSetting.SkirtFinLength -
                       udtSetting.SsDrop - LegLength, FSideHem)
                AddLineBP(dpFlarePt, FSideHem)
                FilledRectangleMarking(FSideHip)

                If udtMeas.SeatedFigure Then
                    DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
                End If

            End If

            ' The branches above overwrote dpP1, so the waist arc's middle point is set again
            ' before the waist is drawn and measured.
            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y

            ' Waist style 11 (faced) lowers the center-front waist by WaistbandWidth, levels the
            ' side waist to it and draws the waist as a marking rather than a boundary.
            If udtStyle.LWaist = 11 Then

                CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                FSideWaist.Y = CfWaistPt.Y
                DrawMarkings(CfWaistPt, FSideWaist)
            Else
                AddArcBP(CfWaistPt, dpP1, FSideWaist)
            End If

            ' The stored waist length is taken from the same three points as the drawn arc,
            ' including the lowered ones for a faced waist.
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)

            ' Straight grainline at half the hip width, from 2 below the waist to 2 above the hem
            ' at Y 0.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - 2.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)

            ' Bias grainline spanning from 3 above to 5 below the hip, drawn at -45 degrees.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = FSideHip.Y + 3.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = FSideHip.Y - 5.0

            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            ' Straight wraps use DrawHemlineCurve; the four shaped wraps add a plain arc boundary;
            ' any other text draws no hem here, though the hem length is still measured.
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    AddArcBP(FSideHem, dpP1, CfHem)
            End Select

            ' The front hem length is the hem arc plus the global extension gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) +
                         gdFHemlineExt

            ' For a faced waist, LeftBot is one waistband width down the side curve, and it bounds
            ' the facing drawn with the dart points.
            If udtStyle.LWaist = 11 Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth,
                            LeftBot)
                DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2,
                                         RDart3, LDart3, CfWaistPt, FSideWaist,
                                         LeftBot)
            End If

            ' Seam allowances only when SeamAll is positive; the hem allowance is drawn only for
            ' straight wraps, before AddSeams outlines layer 108.
            If udtSetting.SeamAll > 0.0 Then

                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0.0)
                End Select

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Darted flared back: mirrors the front with positive rotation angles. It has no exception
    ''' handler, so errors reach the caller, and it ends by separating layer 112 from the front.
    ''' </summary>
    Friend Sub FlaredDartedSkirtBack()

        Dim dpFlarePt As Point2d

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                        CbWaistPt, FSideHip, BSideHip, FWaist,
                                        BWaist, FCwd, BCwd, FDart, BDart)
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                                   FSideHip, BSideHip, FCwd, BCwd, FWaist,
                                   BWaist, FDart, BDart)
        End Select

        ' The back routine receives the legs in L, R order, the reverse of the front call, to
        ' match the mirrored piece.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth

        dAngle = CalcAngle(DartPt1, RDart1, LDart1)

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        ' A positive angle turns the side waist the opposite way to the front, closing the back
        ' dart.
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

        ' Waist arc middle point 0.25 right of center back, so the arc bows toward the piece.
        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, BSideWaist, BWaist, BSideWaist)
        ' Unlike the front, the flare angle is measured along the side-waist-to-hem line.
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

        If udtSetting.FlareDepth = 0 Then

            dpFlarePt.X = BSideWaist.X
            dpFlarePt.Y = BSideWaist.Y
            LinePt(BSideHip, BSideHem, udtSetting.HipDepth, dAngle, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop, BSideHem)
            AddLineBP(BSideWaist, BSideHem)
            ' The hip notch is kept in dpP0 so BSideHip stays at its original place for the back's
            ' later arc and faced-waist calls.
            Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, dpFlarePt)
            AddLineBP(BSideWaist, dpFlarePt)
            dpP1.X = dpFlarePt.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(dpFlarePt, dpP1)
            LinePt(dpFlarePt, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, dpFlarePt)
            Locate(dpFlarePt, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(dpFlarePt, BSideHem)
            ' Notch at HipDepth - LegLength past the flare point, so it stays HipDepth from the
            ' waist along the seam.
            Locate(dpFlarePt, BSideHem, udtSetting.HipDepth - LegLength, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' With FlareDepth equal to HipDepth, this puts dpFlarePt HipDepth along the side
            ' curve; the remaining hem length below is measured from it.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, dpFlarePt)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, BSideHip)
            Locate(dpFlarePt, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' Hip curve as an arc, then a straight run of FlareDepth - HipDepth before the flare,
            ' as on the front.
            AddArcBP(BSideWaist, dpP1, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth -
                   udtSetting.HipDepth, dpFlarePt)
            AddLineBP(BSideHip, dpFlarePt)
            dpP1.X = dpFlarePt.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(dpFlarePt, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(dpFlarePt, dpP1)
            LinePt(dpFlarePt, dpP1, LegLength, dAngle, BSideHem)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LegLength = LENGTHOFARC(BSideWaist, dpP1, BSideHip) +
                        LINELENGTH(BSideHip, dpFlarePt)
            Locate(dpFlarePt, BSideHem, udtSetting.SkirtFinLength -
                   udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(dpFlarePt, BSideHem)
            FilledRectangleMarking(BSideHip)

        End If

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbWaistPt.Y

        ' Faced back waist: only the side waist is levelled to the center-back height; center back
        ' itself is not lowered as it is on the front.
        If udtStyle.LWaist = 11 Then
            BSideWaist.Y = CbWaistPt.Y
            DrawMarkings(CbWaistPt, BSideWaist)
        Else
            AddArcBP(CbWaistPt, dpP1, BSideWaist)
        End If

        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)

        ' Straight grainline 3 right of center back, from 2 below the waist to 2 above the hem.
        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = 2.0
        DrawGrainline(dpP0, dpP1)

        ' Bias grainline centred half the back waist width from center back.
        dpP0.X = CbWaistPt.X + BWaist / 2.0
        dpP0.Y = CbWaistPt.Y - 3.0
        dpP1.X = dpP0.X
        dpP1.Y = CbWaistPt.Y - 10.0

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' The back hem always uses DrawHemlineCurve, whatever the wrap shape.
        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) +
                     gdBHemlineExt

        ' Faced back waist: LeftBot one waistband width down the side curve bounds the back
        ' facing.
        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth,
                        LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2,
                                    RDart3, LDart3, CbWaistPt, BSideWaist,
                                    LeftBot)
        End If

        If udtSetting.SeamAll > 0.0 Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0.0)
            AddSeams(112, colLBack, True)
        End If

        ' The label is anchored 2 inside gdBodyWidth to the left.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' SeparatePieces receives layer 112 and the offset (-25, 0).
        dpP0.X = -25.0
        dpP0.Y = 0.0
        SeparatePieces(112, dpP0)
    End Sub

#End Region ' Public Methods - Flared Skirt Darted

#Region "Public Methods - Flared Skirt Gathered"

    ''' <summary>
    ''' One gathered piece serves as front and back. The side waist is turned about the dart apex to
    ''' close the dart, then the side seam is shifted outward by Gathers so the waist is wider than
    ''' the body and gets gathered in.
    ''' </summary>
    Friend Sub FlaredGatheredSkirt()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                            CbWaistPt, FSideHip, BSideHip, FWaist,
                                            BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                       BSideWaist, FSideHip, BSideHip, FCwd,
                                       BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Waist lengths are set to the target measurements, not measured off the piece,
            ' because the drawn waist is longer by the gathers.
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist

            ' Half the eased waist circumference: waist 28 plus ease 1 gives 29 × 2 / 4 = 14.5
            ' added beyond the side.
            Gathers = (udtMeas.WaistCir + udtSetting.WaistEase) * 2.0 / 4.0

            dpP0.X = 0.0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0
            dpP1.Y = 0.0
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            ' The dart angle used for both the side-waist and side-hem rotations below.
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            ' The hem starts below the hip at Y 0, turns about the apex by the dart angle, and is
            ' set SkirtFinLength from the side waist; SsDrop is not subtracted here.
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0.0
            LegLength = LINELENGTH(DartPt1, FSideHem)
            LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)
            Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength, FSideHem)

            ' Front side points lie at negative X, so subtracting Gathers moves the side seam away
            ' from center front and widens the piece.
            FSideWaist.X = FSideWaist.X - Gathers
            FSideHem.X = FSideHem.X - Gathers
            AddLineBP(FSideWaist, FSideHem)

            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y

            dpP2.X = FSideWaist.X - Gathers
            dpP2.Y = FSideWaist.Y
            AddArcBP(CfWaistPt, dpP1, FSideWaist)

            ' Hem arc middle point 0.25 left of center front at hem height.
            dpP1.X = -0.25
            dpP1.Y = CfHem.Y

            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    AddArcBP(FSideHem, dpP1, CfHem)
            End Select

            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0.0 Then

                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        ' This hem allowance is drawn from the side waist, not the hip as in the
                        ' other drafts.
                        DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, 0.0)
                End Select

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            ' Three label lines, each 0.375 below the previous one.
            gsPieceName = "Skirt Front and Back"
            DrawStyleText(dpP0, 108)

            gsPieceName = "Cut Two on Fold"
            dpP0.Y = dpP0.Y - 0.375
            DrawTextToAngle(dpP0, 0.0)

            gsPieceName = "Or Four with Seams"
            dpP0.Y = dpP0.Y - 0.375
            DrawTextToAngle(dpP0, 0.0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Pleated front: two darts are located. The second dart's angle closes it by turning the side
    ''' waist. The first dart becomes a pleat: every side point moves ptop toward the side, and the
    ''' gap is drawn as fold lines, a pleat center and a hem.
    ''' </summary>
    Friend Sub FlaredPleatedSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                            CbWaistPt, FSideHip, BSideHip, FWaist,
                                            BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                       BSideWaist, FSideHip, BSideHip, FCwd,
                                       BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' A point 0.25 above the hip, shifted with the other side points when the pleat opens.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            ' The second dart's apex is put HipDepth below the side waist before its angle closes
            ' the dart.
            DartPt2.Y = FSideWaist.Y - udtSetting.HipDepth
            dAngle = CalcAngle(DartPt2, RDart2, LDart2)

            LegLength = LINELENGTH(FSideWaist, DartPt2)
            LinePt(DartPt2, FSideWaist, LegLength, -dAngle, FSideWaist)

            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y

            ' Flare angle for HemFlare measured along a vertical from center-front waist height
            ' down to Y 0.
            dpP0.X = 0.0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0.0
            dpP1.Y = 0.0
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            ' The hip point turns about the side waist by the flare angle, keeping the
            ' waist-to-hip distance; the result becomes the side hem and is extended to
            ' SkirtFinLength - SsDrop.
            LegLength = LINELENGTH(FSideHip, FSideWaist)
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
            Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, FSideHem)

            Dim ptop As Double

            ' The pleat is 6 wide: with DartPt1.X at -4 the fold lines sit at -4 and -10, and the
            ' pleat center drawn later sits 3 in from the first fold.
            ptop = 6.0
            FSideWaist.X = FSideWaist.X - ptop
            FMidHip.X = FMidHip.X - ptop
            FSideHip.X = FSideHip.X - ptop
            FSideHem.X = FSideHem.X - ptop

            ' Center-front waist to the right leg, the leg down to the apex, then a fold marking
            ' from the apex straight down to the hem.
            AddLineBP(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            dpP1.X = DartPt1.X
            dpP1.Y = 0.0
            DrawMarkings(DartPt1, dpP1)

            ' The left leg moved by the pleat width, from the moved apex up to the moved waist
            ' point, plus its own fold marking to the hem.
            dpP0.X = DartPt1.X - ptop
            dpP0.Y = DartPt1.Y
            dpP1.X = LDart1.X - ptop
            dpP1.Y = LDart1.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = DartPt1.X - ptop
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - ptop
            dpP1.Y = 0.0
            DrawMarkings(dpP0, dpP1)

            ' The pleat center offset of 3 is half of ptop and has to change with it.
            dpP0.X = DartPt1.X - 3.0
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - 3.0
            dpP1.Y = 0.0
            DrawPleatCenter(dpP0, dpP1)

            ' A line across the top of the pleat at apex height joins the two folds.
            dpP0.X = DartPt1.X - ptop
            dpP0.Y = DartPt1.Y
            AddLineBP(dpP0, DartPt1)

            dpP0.X = DartPt1.X - ptop
            dpP0.Y = 0.0
            dpP1.X = DartPt1.X
            dpP1.Y = 0.0
            DrawHemline(dpP0, dpP1)

            ' Waist from the moved left leg to the side waist; only this run and FCwd count toward
            ' the stored waist length, so the pleat is left out.
            dpP0.X = LDart1.X - ptop
            dpP0.Y = LDart1.Y
            AddLineBP(dpP0, FSideWaist)

            gdFWaistLength = FCwd + LINELENGTH(dpP0, FSideWaist)

            AddLineBP(FSideWaist, FSideHem)

            ' Side hem curves from the side hem to the moved pleat fold at Y 0, with a middle
            ' point 0.25 past the fold.
            dpP1.X = DartPt1.X - 0.25 - ptop
            dpP1.Y = 0.0
            CenterHem.X = DartPt1.X - ptop
            CenterHem.Y = 0.0
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)

            ' Straight hem from the unmoved fold to center front; its length is kept for the hem
            ' total.
            dpP0.X = DartPt1.X
            dpP0.Y = 0.0
            DrawHemline(dpP0, CfHem)

            LegLength = LINELENGTH(dpP0, CfHem)

            ' Front hem total is the side curve, the extension and the center segment; the 6
            ' across the pleat is not included.
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem) +
                         gdFHemlineExt + LegLength

            If udtSetting.SeamAll > 0.0 Then

                ' Hem allowance line HemWidth below the hem, from the moved fold to center front
                ' at X 0.
                dpP0.X = DartPt1.X - ptop
                dpP0.Y = -udtSetting.HemWidth
                dpP1.X = 0.0
                dpP1.Y = -udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                ' P0 is SeamAll up the seam from the hem, turned a right angle to sit SeamAll
                ' outside the seam; P1 does the same near the hip with the opposite turn.
                Locate(FSideHem, FSideHip, udtSetting.SeamAll, P0)
                LinePt(FSideHem, P0, udtSetting.SeamAll, gdRAngle, P0)

                Locate(FSideHip, FSideHem, udtSetting.SeamAll, P1)
                LinePt(FSideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

                ' A negative distance puts Int1 beyond P0, away from P1, so the seam-allowance
                ' line runs HemWidth past the hem.
                Locate(P0, P1, -udtSetting.HemWidth, Int1)
                DrawHemlineSeam(P0, Int1)

                ' The hem allowance curve ends HemWidth below the pleat's hem corner.
                dpP0.X = CenterHem.X
                dpP0.Y = CenterHem.Y - udtSetting.HemWidth

                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y

                DrawHemlineSeamCurve(Int1, dpP1, dpP0)

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 6.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Pleated back: mirrors the front, with the side points shifted by +ptop and the side waist
    ''' re-placed to give the back waist length; no exception handler.
    ''' </summary>
    Friend Sub FlaredPleatedSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                        CbWaistPt, FSideHip, BSideHip, FWaist,
                                        BWaist, FCwd, BCwd, FDart, BDart)
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                   BSideWaist, FSideHip, BSideHip, FCwd,
                                   BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        ' The dart apex for the closing rotation sits HipDepth below the side waist.
        DartPt1.Y = BSideWaist.Y - udtSetting.HipDepth
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

        ' Flare angle for HemFlare along a vertical from center-back waist height to Y 0.
        dpP0.X = 0.0
        dpP0.Y = CbWaistPt.Y
        dpP1.X = 0.0
        dpP1.Y = 0.0
        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        ' The hip point turns about the side waist by the flare angle to start the side hem.
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

        Dim ptop As Double

        ptop = 6.0
        BSideWaist.X = BSideWaist.X + ptop
        BMidHip.X = BMidHip.X + ptop
        BSideHip.X = BSideHip.X + ptop
        BSideHem.X = BSideHem.X + ptop

        ' After the rotation the apex moves to LBDartLength below center back, so the pleat depth
        ' is set by that length, not by HipDepth.
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        ' Center-back waist to the left leg, the leg down to the apex, then a fold marking to the
        ' hem.
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)

        dpP1.X = DartPt1.X
        dpP1.Y = 0.0

        DrawMarkings(DartPt1, dpP1)

        ' The right leg moved by the pleat width, with its own fold marking to the hem.
        dpP0.X = DartPt1.X + ptop
        dpP0.Y = DartPt1.Y
        dpP1.X = RDart1.X + ptop
        dpP1.Y = RDart1.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = DartPt1.X + ptop
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + ptop
        dpP1.Y = 0.0
        DrawMarkings(dpP0, dpP1)

        ' Pleat center 3 right of the fold, half of ptop.
        dpP0.X = DartPt1.X + 3.0
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + 3.0
        dpP1.Y = 0.0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPt1.X + ptop
        dpP0.Y = DartPt1.Y
        AddLineBP(dpP0, DartPt1)

        dpP0.X = DartPt1.X + ptop
        dpP0.Y = 0.0
        dpP1.X = DartPt1.X
        dpP1.Y = 0.0
        DrawHemline(dpP0, dpP1)
        dpP0.X = RDart1.X + ptop
        dpP0.Y = RDart1.Y
        ' The side waist is re-placed so the run from the moved dart leg measures BWaist - BCwd.
        Locate(dpP0, BSideWaist, BWaist - BCwd, BSideWaist)
        AddLineBP(dpP0, BSideWaist)
        ' After the Locate above, the side run equals BWaist - BCwd, so the stored length comes to
        ' BWaist; for 7.5 and 3 the run is 4.5.
        gdBWaistLength = BCwd + LINELENGTH(dpP0, BSideWaist)

        ' The side hem is measured from the re-placed side waist, so the seam totals
        ' SkirtFinLength - SsDrop.
        Locate(BSideWaist, BSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, BSideHem)
        AddLineBP(BSideWaist, BSideHem)

        ' Straight grainline 2 right of center back.
        dpP0.X = CbWaistPt.X + 2.0
        dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = CbWaistPt.X + 2.0
        dpP1.Y = 2.0
        DrawGrainline(dpP0, dpP1)

        ' Straight hem from the apex's X to the center-back hem; its length is kept for the total.
        dpP0.X = DartPt1.X
        dpP0.Y = 0.0
        DrawHemline(dpP0, CbHem)

        LegLength = LINELENGTH(dpP0, CbHem)

        ' Side hem curve from the moved fold at Y 0, with a middle point 0.25 toward the side.
        dpP0.X = DartPt1.X + ptop
        dpP0.Y = 0.0
        dpP1.X = dpP0.X + 0.25
        dpP1.Y = 0.0
        DrawHemlineCurve(dpP0, dpP1, BSideHem)

        ' Unlike the front, the back hem total includes the pleat width ptop.
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + ptop + LegLength + gdBHemlineExt

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3,
                                    CbWaistPt, BSideWaist, LeftBot)
        End If

        If udtSetting.SeamAll > 0.0 Then
            ' Hem allowance line HemWidth below the hem, from the moved fold to the center-back
            ' hem X.
            dpP0.X = DartPt1.X + ptop
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = CbHem.X
            dpP1.Y = -udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            ' Side-seam allowance offsets as on the front, with the right-angle signs reversed for
            ' the mirrored piece.
            Locate(BSideHem, BSideHip, udtSetting.SeamAll, P0)
            LinePt(BSideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

            Locate(BSideHip, BSideHem, udtSetting.SeamAll, P1)
            LinePt(BSideHip, P1, udtSetting.SeamAll, gdRAngle, P1)

            Locate(P0, P1, -udtSetting.HemWidth, Int1)
            DrawHemlineSeam(P0, Int1)

            dpP0.X = DartPt1.X + ptop
            dpP0.Y = CbHem.Y - udtSetting.HemWidth

            dpP1.X = dpP0.X + 0.25
            dpP1.Y = dpP0.Y

            DrawHemlineSeamCurve(Int1, dpP1, dpP0)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' SeparatePieces receives layer 112 and the offset (-30, 0).
        dpP0.X = -30.0
        dpP0.Y = 0.0
        SeparatePieces(112, dpP0)
    End Sub

#End Region ' Public Methods - Flared Skirt Gathered

#Region "Public Methods - Slinky Skirt"

    ''' <summary>
    ''' Bias-angled front. The side waist closes the dart about its apex. Hip points turn by a fixed
    ''' 2-inch angle, and the hip is re-placed 10 along the side curve. The hem swings by 1.5 times
    ''' that angle, applied twice, and the lower center front angles the other way.
    ''' </summary>
    Friend Sub SlinkySkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                            CbWaistPt, FSideHip, BSideHip, FWaist,
                                            BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                       BSideWaist, FSideHip, BSideHip, FCwd,
                                       BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            ' No SkirtFrontSeams call in this draft; only the hemline routine runs.
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            ' Apex HipDepth below the center-front waist, then the dart angle used to close the
            ' dart.
            DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            dpP1.X = 0.0
            dpP1.Y = 0.0
            ' A fixed 2-inch angle along the vertical from the center-front waist to the origin,
            ' independent of HemFlare.
            dAngle = INCHtoRAD(CfWaistPt, dpP1, 2.0)

            LegLength = LINELENGTH(FSideHip, DartPt1)
            LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)

            LegLength = LINELENGTH(FMidHip, DartPt1)
            LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

            ' HipDepth + (10 - HipDepth) is always 10, so the hip sits 10 along the side curve
            ' whatever HipDepth is.
            LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.HipDepth +
                        (10.0 - udtSetting.HipDepth), FSideHip)

            ' Mid-hip goes HipDepth - 0.25 along the curve (7.75 for 8); if that lands above the
            ' side waist, a negative distance is used instead.
            LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.HipDepth - 0.25,
                        FMidHip)
            If FMidHip.Y > FSideWaist.Y Then
                LocatePtArc(FSideWaist, FMidHip, FSideHip, -(udtSetting.HipDepth -
                            0.25), FMidHip)
            End If

            ' Shift of 0.3 in positive X, toward center front, to fill out the hip curve.
            FMidHip.X = FMidHip.X + 0.3

            ' Flare for the hem is 1.5 times the hip angle, so a base of 0.1 rad becomes 0.15.
            dAngle = dAngle * 1.5

            ' A vertical below the hip turns about the apex, then the second LinePt turns that
            ' result again, so the hem point ends 2 × dAngle from where it started.
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0
            LegLength = LINELENGTH(DartPt1, dpP0)
            LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)

            LegLength = LINELENGTH(DartPt1, FSideHem)
            LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)

            ' Hem placed SkirtFinLength - SsDrop - 10 beyond the hip; 24 - 0.5 - 10 = 13.5, so the
            ' seam totals the finished length.
            Locate(FSideHip, FSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop -
                   (udtSetting.HipDepth + (10.0 - udtSetting.HipDepth)), FSideHem)

            ' Center front is straight from the waist to hip height; below that it turns by
            ' +dAngle, opposite to the side, ending at P0 so both edges flare.
            dpP1.X = 0.0
            dpP1.Y = FSideHip.Y
            AddLineBP(CfWaistPt, dpP1)
            dpP0.X = 0.0
            dpP0.Y = FSideHip.Y
            dpP1.X = 0.0
            dpP1.Y = 0.0
            LegLength = LINELENGTH(dpP0, dpP1)
            LinePt(dpP0, dpP1, LegLength, dAngle, P0)
            AddLineBP(dpP0, P0)
            ' Waist arc middle point 0.25 left of center front; the side waist is resized to
            ' FWaist along the arc, then drawn and measured.
            dpP0.X = -0.25
            dpP0.Y = CfWaistPt.Y
            LocatePtArc(CfWaistPt, dpP0, FSideWaist, FWaist, FSideWaist)
            AddArcBP(CfWaistPt, dpP0, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)

            dpP1.X = 0.0
            dpP1.Y = 0.0
            ' Hem arc from the side hem through the origin to the angled center-front hem P0.
            AddArcBP(FSideHem, dpP1, P0)

            ' This draft has no straight grainline; the bias line is centred half the front waist
            ' width left of center front.
            dpP0.X = CfWaistPt.X - (FWaist / 2.0)
            dpP0.Y = CfWaistPt.Y - 3.0
            dpP1.X = dpP0.X
            dpP1.Y = CfWaistPt.Y - 10.0
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            If udtSetting.SeamAll > 0.0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Bias-angled back: mirrors the front with opposite rotation signs; no exception handler.
    ''' </summary>
    Friend Sub SlinkySkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                        CbWaistPt, FSideHip, BSideHip, FWaist,
                                        BWaist, FCwd, BCwd, FDart, BDart)
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                   BSideWaist, FSideHip, BSideHip, FCwd,
                                   BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        ' Sizes the side waist to BWaist along an arc through LDart1; the waist is sized again
        ' further on along an arc with a 0.25 middle point.
        LocatePtArc(CbWaistPt, LDart1, BSideWaist, BWaist, BSideWaist)

        ' Fixed 2-inch angle measured from front-waist height, CfWaistPt.Y, down to the origin.
        dpP0.X = 0.0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0.0
        dpP1.Y = 0.0
        dAngle = INCHtoRAD(dpP0, dpP1, 2.0)

        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, DartPt1)
        LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)
        ' The hip is 10 along the curve and mid-hip HipDepth - 0.25, with the same
        ' negative-distance case as the front.
        LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.HipDepth + (10.0 -
                    udtSetting.HipDepth), BSideHip)
        LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.HipDepth - 0.25,
                    BMidHip)
        If BMidHip.Y > BSideWaist.Y Then
            LocatePtArc(BSideWaist, BMidHip, BSideHip, -(udtSetting.HipDepth -
                        0.25), BMidHip)
        End If

        ' Shift of 0.3 in negative X, the mirror of the front's nudge.
        BMidHip.X = BMidHip.X - 0.3

        dAngle = dAngle * 1.5

        dpP0.X = BSideHip.X
        dpP0.Y = 0.0
        LegLength = LINELENGTH(DartPt1, dpP0)

        ' As on the front, the hem point turns twice about the apex by the 1.5× angle and is then
        ' set SkirtFinLength - SsDrop - 10 beyond the hip.
        LinePt(DartPt1, dpP0, LegLength, dAngle, BSideHem)

        LegLength = LINELENGTH(DartPt1, BSideHem)
        LinePt(DartPt1, BSideHem, LegLength, dAngle, BSideHem)
        Locate(BSideHip, BSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop -
               (udtSetting.HipDepth + (10.0 - udtSetting.HipDepth)), BSideHem)

        ' Center back is straight to hip height, then turns by -dAngle, opposite to the back side
        ' seam, ending at P0.
        dpP1.X = CbWaistPt.X
        dpP1.Y = BSideHip.Y
        AddLineBP(CbWaistPt, dpP1)
        dpP0.X = CbWaistPt.X
        dpP0.Y = BSideHip.Y
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0
        LegLength = LINELENGTH(dpP0, dpP1)
        LinePt(dpP0, dpP1, LegLength, -dAngle, P0)
        AddLineBP(dpP0, P0)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, BSideWaist, BWaist, BSideWaist)
        AddArcBP(CbWaistPt, dpP1, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
        AddArcBP(BSideWaist, BMidHip, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)

        dpP0.X = CbWaistPt.X
        dpP0.Y = 0.0

        ' Hem arc from P0 through center-back X at Y 0 to the side hem.
        AddArcBP(P0, dpP0, BSideHem)

        dpP0.X = CbWaistPt.X + (BWaist / 2.0)
        dpP0.Y = CbWaistPt.Y - 3.0
        dpP1.X = dpP0.X
        dpP1.Y = CbWaistPt.Y - 10.0

        ' Positive 45 degrees, the mirror of the front's bias line.
        DrawBiasGrainline(dpP0, dpP1, gd45Angle)
        If udtSetting.SeamAll > 0.0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = -18.0
        dpP0.Y = 0.0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' A-line front: two darts are located, but only the first is drawn and trued. Side waist, hip,
    ''' mid-hip and hem all turn about an apex under the first dart by that dart's angle, so the
    ''' side seam swings out as a whole.
    ''' </summary>
    Friend Sub ALineSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Select Case giGarmentType
                Case 3
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                            CbWaistPt, FSideHip, BSideHip, FWaist,
                                            BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                       BSideWaist, FSideHip, BSideHip, FCwd,
                                       BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            Dim dpApex As Point2d
            dpApex.X = DartPt1.X
            ' Apex under the first dart, at side-waist height + SsDrop - HipDepth; side waist
            ' 23.5, drop 0.5 and HipDepth 8 give Y 16.
            dpApex.Y = FSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
            dAngle = CalcAngle(dpApex, RDart1, LDart1)

            LegLength = LINELENGTH(FSideWaist, dpApex)
            LinePt(dpApex, FSideWaist, LegLength, -dAngle, FSideWaist)

            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y

            ' Hip and mid-hip turn by the same angle about the same apex, so the side curve keeps
            ' its shape.
            LegLength = LINELENGTH(FSideHip, dpApex)
            LinePt(dpApex, FSideHip, LegLength, -dAngle, FSideHip)

            LegLength = LINELENGTH(FMidHip, dpApex)
            LinePt(dpApex, FMidHip, LegLength, -dAngle, FMidHip)

            ' A vertical below the hip at Y 0 turns about the apex to give the side hem; no
            ' finished-length Locate follows in this draft.
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0
            LegLength = LINELENGTH(dpApex, dpP0)
            LinePt(dpApex, dpP0, LegLength, -dAngle, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Faced waist lowers center front and side waist by WaistbandWidth; the dart legs keep
            ' their waist height.
            If udtStyle.LWaist = 11 Then
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                FSideWaist.Y = CfWaistPt.Y
            End If

            AddLineBP(CfWaistPt, RDart1)
            ' Both dart legs run to DartPt1 from the dart calculation, not to dpApex.
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, DartPt1)

            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y

            ' Faced waists mark the left-leg-to-side waist; otherwise it is drawn as an arc with a
            ' middle point 0.25 past the left leg.
            If udtStyle.LWaist = 11 Then
                DrawMarkings(FSideWaist, LDart1)
            Else
                AddArcBP(LDart1, dpP1, FSideWaist)
            End If

            ' Waist length counts RDart1's distance from X = 0 as the center-front run plus the
            ' side arc; RDart1.X -3 and a 4 arc give 7.
            gdFWaistLength = Abs(RDart1.X) + LENGTHOFARC(LDart1, dpP1, FSideWaist)

            AddArcBP(FSideWaist, FMidHip, FSideHip)

            AddLineBP(FSideHip, FSideHem)

            FilledRectangleMarking(FSideHip)
            dpP1.X = -0.25
            dpP1.Y = CfHem.Y

            DrawHemlineCurve(FSideHem, dpP1, CfHem)

            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - 2.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)

            If udtStyle.LWaist = 11 Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth,
                            LeftBot)
                DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2,
                                         RDart3, LDart3, CfWaistPt, FSideWaist,
                                         LeftBot)
            End If

            ' The dart is trued from its midpoint only when the waist is not faced.
            If udtStyle.LWaist <> 11 Then
                MidDart1 = LocateMid1(RDart1, LDart1)

                TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
            End If

            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            ' Hem allowance first, then seams; both need SeamAll above zero.
            If udtSetting.SeamAll > 0.0 Then
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0.0)
            End If

            If udtSetting.SeamAll > 0.0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' A-line back: mirrors the front with positive angles. The back waist segment is measured from
    ''' -gdBodyWidth, and a kick pleat is optional; no exception handler.
    ''' </summary>
    Friend Sub ALineSkirtBack()

        ' dBackCwd receives the back value from the dimension routine, so the BCwd field is not
        ' updated by this draft.
        Dim dBackCwd As Double
        Dim dpMidDart As Point2d
        Dim dpApex As Point2d

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Select Case giGarmentType
            Case 3
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt,
                                        CbWaistPt, FSideHip, BSideHip, FWaist,
                                        BWaist, FCwd, dBackCwd, FDart, BDart)
            Case 8
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                                   BSideWaist, FSideHip, BSideHip, FCwd,
                                   dBackCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2,
                                   DartPt2)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        dpApex.X = DartPt1.X
        ' Apex under the first back dart at side-waist height + SsDrop - HipDepth.
        dpApex.Y = BSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        dAngle = CalcAngle(dpApex, RDart1, LDart1)
        RAD2DEG(dAngle)

        LegLength = LINELENGTH(BSideWaist, dpApex)
        LinePt(dpApex, BSideWaist, LegLength, dAngle, BSideWaist)

        LegLength = LINELENGTH(BSideHip, dpApex)
        LinePt(dpApex, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, dpApex)
        LinePt(dpApex, BMidHip, LegLength, dAngle, BMidHip)

        dpP0.X = BSideHip.X
        dpP0.Y = 0.0
        LegLength = LINELENGTH(dpApex, dpP0)
        LinePt(dpApex, dpP0, LegLength, dAngle, BSideHem)
        ' Hem SkirtFinLength - HipDepth beyond the hip; 24 - 8 gives 16, and SsDrop is not
        ' subtracted here.
        Locate(BSideHip, BSideHem, udtSetting.SkirtFinLength - udtSetting.HipDepth, BSideHem)

        ' Faced back waist: only the side waist is levelled to center back.
        If udtStyle.LWaist = 11 Then
            BSideWaist.Y = CbWaistPt.Y
        End If

        AddLineBP(CbWaistPt, LDart1)
        DrawDartLeg(RDart1, DartPt1)
        DrawDartLeg(LDart1, DartPt1)

        dpP1.X = RDart1.X + 0.25
        dpP1.Y = RDart1.Y

        ' Faced waists mark the right-leg-to-side waist; otherwise it is an arc with a middle
        ' point 0.25 past the right leg.
        If udtStyle.LWaist = 11 Then
            DrawMarkings(RDart1, BSideWaist)
        Else
            AddArcBP(RDart1, dpP1, BSideWaist)
        End If

        ' Center-back run measured from X = -gdBodyWidth to LDart1; body width 10 and LDart1.X -7
        ' give 3, plus the side arc.
        gdBWaistLength = Abs(-gdBodyWidth - LDart1.X) + LENGTHOFARC(RDart1, dpP1, BSideWaist)

        AddArcBP(BSideWaist, BMidHip, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        ' Grainline 4 left of the back hip, with its top taken from front-waist height.
        dpP0.X = BSideHip.X - 4.0
        dpP0.Y = CfWaistPt.Y - 2.0
        dpP1.X = BSideHip.X - 4.0
        dpP1.Y = 2.0
        DrawGrainline(dpP0, dpP1)

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            ' The arc middle point's height comes from FSideHip, not BSideHip.
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth,
                        LeftBot)
            DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2,
                                    RDart3, LDart3, CbWaistPt, BSideWaist,
                                    LeftBot)
        End If

        If udtStyle.LWaist <> 11 Then
            ' The midpoint is taken from LDart1 to RDart1, the reverse of the front, before the
            ' back dart is trued.
            dpMidDart = LocateMid1(LDart1, RDart1)
            TrueFirstBackDart(RDart1, LDart1, dpMidDart, DartPt1)
        End If

        If udtSetting.SeamAll > 0.0 Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0.0)
            AddSeams(112, colLBack, True)
        End If

        ' A kick pleat is added only when the style asks for one.
        If udtStyle.BKickPleat Then
            DrawBackKickPleat(0.0)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = -18.0
        dpP0.Y = 0.0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Yoked front: draws the flared piece below a yoke line, half of HipDepth - CfDrop down. The
    ''' straight top edge runs from that depth at center front to the same distance down the side
    ''' curve, and the flare turns about that side point. The yoke facing is drawn last.
    ''' </summary>
    Friend Sub FlaredYokeSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Always uses skirt dimensions, whatever the garment type.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                               BSideWaist, FSideHip, BSideHip, FCwd,
                               BCwd, FWaist, BWaist, FDart, BDart)

            ' HipDepth 8 and CfDrop 0.5 give a yoke depth of 3.75.
            Dim dYokeDepth As Double = (udtSetting.HipDepth - udtSetting.CfDrop) / 2.0
            P0.X = CfWaistPt.X
            P0.Y = CfWaistPt.Y - dYokeDepth

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Center seams start at the yoke line, not at the waist.
            SkirtFrontSeams(P0, CfHem)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' FSideWaist becomes the yoke point on the side curve, and every later rotation pivots
            ' on it.
            LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeDepth, FSideWaist)

            dpP1.X = FSideWaist.X
            dpP1.Y = 0.0

            ' Flare angle for HemFlare along a vertical from the yoke side point to Y 0.
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeDepth

            AddLineBP(dpP0, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            ' The curve's middle point, the hip and the hem all turn by the same angle about the
            ' yoke point, so the hip curve turns as one piece.
            LegLength = LINELENGTH(FSideWaist, dpP1)
            LinePt(FSideWaist, dpP1, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FSideWaist, FSideHip)
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHip)

            FSideHem.X = FSideHip.X
            FSideHem.Y = 0.0

            LegLength = LINELENGTH(FSideWaist, FSideHem)
            LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

            AddArcBP(FSideWaist, dpP1, FSideHip)

            FilledRectangleMarking(FSideHip)

            AddLineBP(FSideHip, FSideHem)

            dpP1.X = -0.25
            dpP1.Y = CfHem.Y

            DrawHemlineCurve(FSideHem, dpP1, CfHem)

            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) +
                         gdFHemlineExt

            If udtSetting.SeamAll > 0.0 Then
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0.0)
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -6.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' Runs inside the handler, so a failure there is reported through GeneralError like
            ' the rest of the front.
            YokeWaistlineFacing(dYokeDepth)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Yoked back: the flared piece below the back yoke line, half of HipDepth - CbDrop down; no
    ''' exception handler.
    ''' </summary>
    Friend Sub FlaredYokeSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                           BSideWaist, FSideHip, BSideHip, FCwd,
                           BCwd, FWaist, BWaist, FDart, BDart)

        Dim dYokeDepth As Double = (udtSetting.HipDepth - udtSetting.CbDrop) / 2.0

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Center-back seams start at the yoke line.
        SkirtBackSeams(dpP0, CbHem)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25

        ' BSideWaist becomes the yoke point, yoke depth down the back side curve.
        LocatePtArc(BSideWaist, dpP1, BSideHip, dYokeDepth, BSideWaist)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth

        AddLineBP(dpP0, BSideWaist)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        BSideHem.X = BSideHip.X
        BSideHem.Y = 0.0

        ' dAngle is not assigned in this draft, so these rotations use whatever value the last
        ' draft left in the field.
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, BSideWaist)
        LinePt(BSideWaist, BMidHip, LegLength, dAngle, BMidHip)

        AddArcBP(BSideWaist, BMidHip, BSideHip)

        LegLength = LINELENGTH(DartPt1, BSideHem)
        LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

        AddLineBP(BSideHip, BSideHem)

        FilledRectangleMarking(BSideHip)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y

        DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtSetting.SeamAll > 0.0 Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0.0)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The offset passed to SeparatePieces is the front hip's X at Y 0.
        dpP0.X = FSideHip.X
        dpP0.Y = 0.0

        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Elastic-waist front: no dart is closed. The side waist is set straight above the hip, turned
    ''' about the apex by the flare angle, and joined to center front with a straight waist. Waist
    ''' style 3 or 10 adds a casing and 15 a side placket.
    ''' </summary>
    Friend Sub FlaredElasticSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Always uses skirt dimensions, whatever the garment type.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                               BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                               FWaist, BWaist, FDart, BDart)
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Setting the side waist to the hip's X makes the waist as wide as the hip, leaving
            ' room for the elastic.
            FSideWaist.X = FSideHip.X
            dpP1.X = 0.0
            dpP1.Y = 0.0
            ' Flare angle for HemFlare along the line from the center-front waist to the origin.
            dAngle = INCHtoRAD(CfWaistPt, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(DartPt1, FSideWaist)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            ' Straight waist, so its length is the plain distance from center front to the turned
            ' side waist.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            LegLength = LINELENGTH(FSideHip, FSideWaist)
            ' The hip point turns about the side waist to start the hem, and is then set FinLength
            ' - SsDrop along the seam; this uses FinLength, not SkirtFinLength.
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

            Locate(FSideWaist, FSideHem, udtSetting.FinLength -
                   udtSetting.SsDrop, FSideHem)

            ' The hip notch is re-placed HipDepth down the straight seam.
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

            Select Case udtStyle.LWaist

                Case 3, 10
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 15
                    AddLineBP(CfWaistPt, FSideWaist)
                    FrontSidePlacketClosure(FSideWaist, FSideHip)

                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)

            End Select

            FilledRectangleMarking(FSideHip)

            ' Closure 15 or waist 15 marks the seam from waist to hip and draws only hip to hem;
            ' otherwise the whole seam is one line.
            Select Case udtStyle.LClosure

                Case 15
                    DrawMarkings(FSideWaist, FSideHip)
                    AddLineBP(FSideHip, FSideHem)

                Case Else
                    Select Case udtStyle.LWaist
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)
                            AddLineBP(FSideHip, FSideHem)
                        Case Else
                            AddLineBP(FSideWaist, FSideHem)
                    End Select

            End Select

            ' Hem middle point 0.25 left of center front at Y 0.
            dpP1.X = -0.25
            dpP1.Y = 0.0

            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    AddArcBP(FSideHem, dpP1, CfHem)
            End Select

            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) +
                         gdFHemlineExt

            ' Straight grainline at half the hip width, plus a bias line from 3 above to 5 below
            ' the hip.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - 2.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = FSideHip.Y + 3.0
            dpP1.X = FSideHip.X / 2.0
            dpP1.Y = FSideHip.Y - 5.0
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            If udtSetting.SeamAll > 0.0 Then

                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0.0)
                End Select

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4.0
            dpP0.Y = CfWaistPt.Y - 4.0
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Elastic-waist back: mirrors the front with positive angles; it adds a button closure for
    ''' closure 15 and a hip dart for seated figures; no exception handler.
    ''' </summary>
    Friend Sub FlaredElasticSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist,
                           BSideWaist, FSideHip, BSideHip, FCwd, BCwd,
                           FWaist, BWaist, FDart, BDart)

        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        ' Side waist set over the hip's X so the back waist is as wide as the hip.
        BSideWaist.X = BSideHip.X

        dpP1.X = 0.0
        dpP1.Y = 0.0
        dAngle = INCHtoRAD(CbWaistPt, dpP1, udtSetting.HemFlare)

        LegLength = LINELENGTH(DartPt1, BSideWaist)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)

        ' Straight back waist, measured center back to side.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

        ' Hem FinLength - SsDrop along the seam, then the hip notch HipDepth down it.
        Locate(BSideWaist, BSideHem, udtSetting.FinLength -
               udtSetting.SsDrop, BSideHem)

        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, BSideHip)

        ' Waist 3 or 10 adds a casing, 15 a back side placket, and other styles a plain line.
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 15
                AddLineBP(CbWaistPt, BSideWaist)
                BackSidePlacketClosure(BSideWaist, BSideHip)

            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
        End Select

        FilledRectangleMarking(BSideHip)

        Select Case udtStyle.LClosure

            Case 15
                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)

            Case Else
                Select Case udtStyle.LWaist
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)
                        AddLineBP(BSideHip, BSideHem)
                    Case Else
                        AddLineBP(BSideWaist, BSideHem)
                End Select

        End Select

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y

        DrawHemlineCurve(CbHem, dpP1, BSideHem)

        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        ' Straight and bias grainlines both sit 3 right of center back.
        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = 2.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbWaistPt.X + 3.0
        dpP0.Y = BSideHip.Y + 3.0
        dpP1.X = CbWaistPt.X + 3.0
        dpP1.Y = BSideHip.Y - 5.0

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtStyle.LClosure = 15 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0.0 Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0.0)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The layer offset comes from GetSeparatePiecesBackOffset rather than a fixed number.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(112, dpP0)

    End Sub

#End Region ' Public Methods - Slinky Skirt

End Module
