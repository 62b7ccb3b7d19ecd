' Draws the pattern pieces for a straight gored skirt: a center front and side front pair and a
' center back and side back pair. There are two versions, one with a waist dart and one with a
' waist casing. Each routine first fills the shared module-level points, taking dress measurements
' (GetDressSkirtDimensions) or skirt measurements (GetSkirtDimensions); the casing routines use
' only the skirt call. It then sets dart and hem points and draws the center panel on layer 108 or
' 112. Next it draws the side panel on layer 109 or 113, and finally adds seams, labels and a
' SeparatePieces call for each layer. The routines also write results into globals such as
' gdHemLength, gdFWaistLength, gdBWaistLength, gdSideBackXOffset and gdBackXOffset.
Imports System.String
Imports System
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSkirtsGored
    ''' <summary>
    ''' These fields are module-level, so they keep their values between calls; each routine
    ''' overwrites the ones it needs before using them, and the back routines read FSideHip from
    ''' their own dimension call.
    ''' </summary>
    Dim FCenterHem, FPanelHem As Point2d 'center hem front, outside lace panel hem 
    Dim BCenterHem, BPanelHem As Point2d 'center hem back, outside lace panel hem
    Dim dSideHemLength As Double 'side hem length
    Dim dCenterHemLength As Double 'center hem length to hemline
    Dim SideFrontHem, SideBackHem As Point2d 'front, back side front hemline
    Dim CfHem, CbHem As Point2d 'center front, center back hemline 
    ''' <summary>
    ''' Scratch points that are reassigned many times within each routine, so a value is only
    ''' meaningful until the next assignment to it.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d 'generic points used in various procedures
    Dim BSideWaist As Point2d 'back side waist
    Dim FSideHip, BSideHip As Point2d 'front back side hip
    Dim FCwd, BCwd, FWaist, BWaist As Double 'front, back side width 
    Dim CfWaistPt, CbWaistPt As Point2d 'center front back waist
    Dim dAngle As Double 'generic angle value
    Dim FMidHip, BMidHip As Point2d 'front, back side mid hip points
    Dim FSideHem, BSideHem As Point2d 'side hem points
    Dim BDart, FDart As Double 'back, front slack dart
    Dim FSideWaist As Point2d 'skirt front side waist
    ''' <summary>
    ''' In the darted version, RDart1 and LDart1 are the two waist legs of the dart and DartPt1 is
    ''' its tip. In the casing version, both legs are set to the same point, so the panels meet at a
    ''' single waist point.
    ''' </summary>
    Dim LDart1, DartPt1, RDart1, RDart2, LDart2, DartPt2 As Point2d
    Dim LegLength As Double 'length of leg
    ''' <summary>
    ''' Draws the darted front. The center front panel goes on layer 108, ending at the dart and
    ''' dropping straight to the hem. The side front panel goes on layer 109, running from the other
    ''' dart leg across the waist and down the hip curve.
    ''' </summary>
    Friend Sub StraightDartedGoredSkirtFront()
        Dim sMethodName As String

        Try
            'sets the layer number and color
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Any garment type other than Dress or Skirt makes neither call, so the dimension
            ' fields keep whatever an earlier call left in them.
            Select Case giGarmentType
                Case GarmentType.Dress
                    GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
                Case GarmentType.Skirt
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            ' The dart points must be set before the panel lines below, because every seam between
            ' the two panels starts from RDart1, LDart1 or DartPt1.
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            'sets layer of side back for the purpose of sewing lines also
            'connects rdart1 to the side front waistline
            AddLineBP(CfWaistPt, RDart1)
            'connects ldart1 which is cf waist rdart to center hemline
            AddLineBP(RDart1, DartPt1)
            ' The center panel hem corner sits directly below the dart tip at hem level. For
            ' example, DartPt1 (4, 18) with CfHem.Y = 0 gives FCenterHem (4, 0).
            FCenterHem.X = DartPt1.X : FCenterHem.Y = CfHem.Y
            If udtStyle.SsBoxPleat = True Then
                DrawMarkings(DartPt1, FCenterHem)
                ' The box-pleat extension lies PleatWidth toward center front, in the -X
                ' direction. With DartPt1.X = 4 and PleatWidth = 2, the extension edge runs at X =
                ' 2 from dart-tip height down to the hem.
                dpP0.X = DartPt1.X - udtSetting.PleatWidth : dpP0.Y = DartPt1.Y
                dpP1.X = FCenterHem.X - udtSetting.PleatWidth : dpP1.Y = FCenterHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = DartPt1.X - udtSetting.PleatWidth : dpP0.Y = DartPt1.Y
                AddLineBP(dpP0, DartPt1)
                dpP0.X = FCenterHem.X - udtSetting.PleatWidth : dpP0.Y = FCenterHem.Y
                DrawHemline(dpP0, FCenterHem)
                'show seam allowance if diff than zero
                If udtSetting.SeamAll > 0 Then
                    ' The hem seam box is drawn past the pleat. With FCenterHem (4, 0), PleatWidth
                    ' 2, SeamAll 0.5 and HemWidth 2, this gives a vertical from (1.5, 0) to (1.5,
                    ' -2) and a horizontal from (4, -2) to (1.5, -2).
                    dpP0.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll : dpP0.Y = FCenterHem.Y
                    dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll : dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FCenterHem.X : dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
                    dpP1.X = FCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll : dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
            'put a filled box as a marking for the dart
            dpP0.X = DartPt1.X : dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0)
            dpP1.X = DartPt1.X : dpP1.Y = FCenterHem.Y
            ' dpP1 lands on FCenterHem, so gdHemLength is the hem width of the center panel. For
            ' example, CfHem.X = 0 and DartPt1.X = 4 give 4.
            gdHemLength = LINELENGTH(CfHem, dpP1)
            ' plot dart markings for figure
            If udtMeas.SeatedFigure = True Then
                ' For a seated figure, a dart center line is drawn at hip level from center front
                ' to the dart, with markings 0.5 above and 0.5 below it.
                dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X : dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If
            'is there a train style?
            If udtStyleText.TrainStyle = "Cut On" Then
                AddLineBP(DartPt1, FCenterHem)
            End If
            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If
            'sets the active cad layer and color
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(LDart1, DartPt1) 'waist second dart to center back waist
            FilledRectangleMarking(DartPt1)
            AddLineBP(LDart1, FSideWaist) 'joins second dart to front side waist
            ' The sum leaves out the dart intake between RDart1 and LDart1. For example, 3.5 from
            ' center front to RDart1 plus 4 from LDart1 to the side waist gives 7.5.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' The side seam is an arc from the side waist to the hip, passing through a point 0.25
            ' above the hip point.
            AddArcBP(FSideWaist, dpP1, FSideHip)
            ' Sweep style 3 flares the side hem 1 unit outward. For example, FSideHip.X = 9 gives
            ' FSideHem.X = 10. Every other sweep value keeps the side seam vertical.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1.0#
            Else
                FSideHem.X = FSideHip.X
            End If
            ' The front side hem is pinned to Y = 0 here, whereas the back routines keep the
            ' BSideHem.Y that CalcBackSkirtHemline produced.
            FSideHem.Y = 0
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
            dpP1.X = FSideHip.X + 0.25 : dpP1.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)
            'leave the following data for use on pattern piece just below
            dpP0.X = FSideHip.X + 3.0#
            dpP0.Y = FSideWaist.Y - 1.0#
            dpP1.X = FSideHip.X + 3.0#
            dpP1.Y = 1.0#
            DrawGrainline(dpP0, dpP1)
            'draw the front train line
            'begin at the waist first dart and end at the center hemline
            If udtStyleText.TrainStyle = "Cut On" Then
                AddLineBP(DartPt1, FCenterHem)
            End If
            ' This call comes after FSideHem has its final X, so the hem shapes use the swept side
            ' hem.
            SkirtFrontPrincessHemShapes(CfHem, FCenterHem, RDart1, LDart1, DartPt1, FSideHip, FSideHem)
            'draw the fold line if option is other than 'slim fit'
            'and the figure is seated
            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If
            If udtStyle.LClosure = ClosureType.SideButton Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If
            If udtStyleText.LStyle = "Side Placket" Then
                FrontSideseamPlacket(FSideWaist, FSideHem)
            End If
            'enter dart marking if figure is seated
            If udtMeas.SeatedFigure = True Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If
            ' Seam allowances are added to each layer only when SeamAll is positive; a zero
            ' allowance leaves the pieces unseamed.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If
            ' Both labels go 4 below the center front waist. The center label is 1 to the right of
            ' the dart tip and the side label is 1 to the right of the side hip.
            dpP0.X = DartPt1.X + 1.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 1.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            ' After both pieces are complete, layer 109 is passed to SeparatePieces with the point
            ' (-3, 0).
            dpP0.X = -3.0#
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            ' The routine name is read by reflection and passed to GeneralError. Anything drawn
            ' before the exception remains in the drawing.
            sMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the darted back as a mirror of the front, with X offsets reversed: the pleat and the
    ''' sweep move in +X and -X respectively. The dart legs are also swapped, so LDart1 is the
    ''' center back leg. There is no Try block here, so exceptions reach the caller.
    ''' </summary>
    Friend Sub StraightDartedGoredSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Select Case giGarmentType
            Case GarmentType.Dress
                GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
            Case GarmentType.Skirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        BCenterHem.X = DartPt1.X : BCenterHem.Y = CbHem.Y
        If udtStyle.SsBoxPleat = True Then
            DrawMarkings(DartPt1, BCenterHem)
            ' The back pleat extension lies PleatWidth in the +X direction. With DartPt1.X = -4
            ' and PleatWidth 2, the extension edge is at X = -2.
            dpP0.X = DartPt1.X + udtSetting.PleatWidth : dpP0.Y = DartPt1.Y
            dpP1.X = BCenterHem.X + udtSetting.PleatWidth : dpP1.Y = BCenterHem.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = DartPt1.X + udtSetting.PleatWidth : dpP0.Y = DartPt1.Y
            AddLineBP(dpP0, DartPt1)
            dpP0.X = BCenterHem.X + udtSetting.PleatWidth : dpP0.Y = BCenterHem.Y
            DrawHemline(dpP0, BCenterHem)
            'show seam allowance if diff than zero
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll : dpP0.Y = BCenterHem.Y
                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll : dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = BCenterHem.X : dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll : dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
            End If
        Else
            ' Without a box pleat, the center back panel seam from dart tip to hem is drawn here.
            ' The front draws that line only for a "Cut On" train.
            AddLineBP(BCenterHem, DartPt1)
        End If
        'put a filled box as a marking for the dart
        FilledRectangleMarking(DartPt1)
        ' The back kick pleat is drawn only when the closure is Placket and BKickPleat is set.
        Select Case udtStyle.LClosure
            Case ClosureType.Placket
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select
        'sets the active cad layer and color
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(RDart1, DartPt1) 'waist second dart to center back waist
        FilledRectangleMarking(DartPt1)
        AddLineBP(RDart1, BSideWaist) 'joins second dart to back side waist
        ' This waist length excludes the dart intake between LDart1 and RDart1, just as the front
        ' does.
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, BSideWaist)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1.0#
        Else
            BSideHem.X = BSideHip.X
        End If
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)
        'leave data for drawing grainline on pattern
        dpP0.X = BSideHip.X - 3.0#
        dpP0.Y = BSideWaist.Y - 1.0#
        dpP1.X = BSideHip.X - 3.0#
        dpP1.Y = 1.0#
        DrawGrainline(dpP0, dpP1)
        'draw the back train line
        'begin at the waist first dart and end at the center hemline
        If udtStyle.TrainStyle = 1 Then
            AddLineBP(DartPt1, BCenterHem)
        End If
        SkirtBackPrincessHemShapes(CbHem, BCenterHem, LDart1, RDart1, DartPt1, BSideHip, BSideHem)
        If udtMeas.SeatedFigure = True Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If
        ' Labels are placed from gdBodyWidth. For example, a width of 10 puts "Skirt Back" at X =
        ' -9.5 and "Skirt Side Back" at X = -5.
        dpP0.X = -(gdBodyWidth - 0.5#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - 5.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        ' The separation points come from the front FSideHip.X filled by this routine's dimension
        ' call. For example, FSideHip.X = 9 gives X = 9 for layer 113 and X = 5 for layer 112.
        dpP0.X = FSideHip.X : dpP0.Y = 0
        SeparatePieces(113, dpP0)
        dpP0.X = FSideHip.X - 4.0# : dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the casing-waisted front. There is no dart intake, so RDart1, LDart1 and FCenterHem
    ''' all share one X, found along the waist by Locate from FDartPosition.
    ''' </summary>
    Friend Sub StraightCasingGoredSkirtFront()
        Dim sMethodName As String

        Try

            'sets the layer number and color
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            LDart1.X = RDart1.X : LDart1.Y = RDart1.Y
            ' The tip lies LFDartLength straight below the waist point. For example, RDart1 (4,
            ' 25) with a length of 5 gives DartPt1 (4, 20).
            DartPt1.X = RDart1.X : DartPt1.Y = RDart1.Y - udtSetting.LFDartLength
            FCenterHem.X = RDart1.X : FCenterHem.Y = CfHem.Y
            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
            ' Both empire dart globals receive the same X, because the two legs coincide in this
            ' version.
            gdpEmpireFRDart.X = RDart1.X : gdpEmpireFLDart.X = LDart1.X
            DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
            SkirtFrontSeams(CfWaistPt, CfHem)
            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            dpP1.X = DartPt1.X : dpP1.Y = FCenterHem.Y
            gdHemLength = LINELENGTH(CfHem, dpP1)
            ' plot dart markings for figure
            If udtMeas.SeatedFigure = True Then
                ' This seated block starts its dart center line at X = 0 and the next block starts
                ' at CfWaistPt.X; because DartPt1.X equals RDart1.X, the two blocks draw over the
                ' same span whenever CfWaistPt.X is 0.
                dpP0.X = 0 : dpP0.Y = FSideHip.Y
                dpP1.X = RDart1.X : dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = RDart1.X : dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = RDart1.X : dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If
            If udtMeas.SeatedFigure = True Then
                dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X : dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)
            End If
            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If
            'sets the active cad layer and color
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' This follows the same waist-line rule as the side back piece.
            Select Case giGarmentType
                Case GarmentType.Dress
                    If udtStyle.ULength = 3 Then Exit Select
                    AddLineBP(FSideWaist, LDart1)
                Case Else
                    Select Case udtStyle.LWaist
                        Case 1, 6, 9, 12 : AddLineBP(FSideWaist, LDart1)
                    End Select

            End Select
            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            ' For a side button closure, the side seam from waist to hip is drawn as markings
            ' instead of a line.
            Select Case udtStyle.LClosure
                Case ClosureType.SideButton : DrawMarkings(FSideWaist, FSideHip) : Exit Select
                Case Else : AddLineBP(FSideWaist, FSideHip)
            End Select
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1.0#
            Else
                FSideHem.X = FSideHip.X
            End If
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
            dpP1.X = FSideHip.X + 0.25 : dpP1.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)
            If udtStyle.LClosure = ClosureType.SideButton Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If
            If udtMeas.SeatedFigure = True Then
                ' For a seated figure, a dart center line runs from the side hip to LDart1's X.
                ' Arc markings are drawn 0.5 above and 0.5 below it, reaching 0.25 inward from
                ' LDart1.
                dpP1.X = LDart1.X : dpP1.Y = FSideHip.Y
                DrawDartCenter(FSideHip, dpP1)
                dpP0.X = LDart1.X : dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = LDart1.X - 0.25 : dpP1.Y = dpP0.Y
                DrawArcMarkings(dpP0, dpP1, FSideHip)
                dpP0.X = LDart1.X : dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = LDart1.X - 0.25 : dpP1.Y = dpP0.Y
                DrawArcMarkings(dpP0, dpP1, FSideHip)
            End If
            'leave data for drawing grainline on pattern
            dpP0.X = FSideHip.X + 3.0# : dpP0.Y = FSideWaist.Y - 1.0#
            ' Unlike the darted front, this grainline ends 2 above the side hem rather than at Y =
            ' 1.
            dpP1.X = FSideHip.X + 3.0# : dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            SkirtFrontPrincessHemShapes(CfHem, FCenterHem, RDart1, LDart1, DartPt1, FSideHip, FSideHem)
            'draw the fold line if option is other than 'slim fit'
            'and the figure is seated
            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If
            'enter dart marking if figure is seated
            If udtMeas.SeatedFigure = True Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If
            dpP0.X = DartPt1.X + 1.0# : dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 1.0# : dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Side Front" : DrawText(dpP0, 109)
            ' The casing front passes (-6, 0) to SeparatePieces, compared with (-3, 0) in the
            ' darted front.
            dpP0.X = -6.0# : dpP0.Y = 0
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            sMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the casing-waisted back, mirroring the casing front with BDartPosition and
    ''' LBDartLength. This routine also has no Try block.
    ''' </summary>
    Friend Sub StraightCasingGoredSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
        RDart1.X = LDart1.X : RDart1.Y = LDart1.Y
        ' DartPt1 takes RDart1's X, which equals LDart1's X. For example, LDart1 (-4, 25) with
        ' LBDartLength 6 gives (-4, 19).
        DartPt1.X = RDart1.X : DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        BCenterHem.X = RDart1.X : BCenterHem.Y = CbHem.Y
        BMidHip.X = BSideHip.X : BMidHip.Y = BSideHip.Y + 0.25
        DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
        SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(LDart1, DartPt1)
        'is there a train style?
        If udtStyleText.TrainStyle = "Cut On" Then
            AddLineBP(DartPt1, BCenterHem)
        End If
        FilledRectangleMarking(DartPt1)
        If udtStyle.BKickPleat = True Then
            ' The kick pleat needs BKickPleat set together with either BClosure = 1 or a Placket
            ' closure.
            If udtStyle.BClosure = 1 Or udtStyle.LClosure = ClosureType.Placket Then DrawBackKickPleat(0)
        End If
        'sets the active cad layer and color
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        Select Case giGarmentType
            Case GarmentType.Dress
                ' For a dress, the side back waist line is skipped when ULength is 3. For other
                ' garments, it is drawn only for LWaist 1, 6, 9 or 12.
                If udtStyle.ULength = 3 Then Exit Select
                AddLineBP(BSideWaist, RDart1)
            Case Else
                Select Case udtStyle.LWaist
                    Case 1, 6, 9, 12 : AddLineBP(BSideWaist, RDart1)
                End Select
        End Select
        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        Select Case udtStyle.LClosure
            Case ClosureType.SideButton : DrawMarkings(BSideWaist, BSideHip) : Exit Select
            Case Else : AddLineBP(BSideWaist, BSideHip)
        End Select
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1.0#
        Else
            BSideHem.X = BSideHip.X
        End If
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        'is there a train style?
        If udtStyleText.TrainStyle = "Cut On" Then
            AddLineBP(DartPt1, BCenterHem)
        End If
        FilledRectangleMarking(BSideHip)
        'leave data for drawing grainline on pattern
        dpP0.X = BSideHip.X - 3.0# : dpP0.Y = BSideWaist.Y - 1.0#
        dpP1.X = BSideHip.X - 3.0# : dpP1.Y = BSideHem.Y + 2.0#
        DrawGrainline(dpP0, dpP1)
        If udtStyle.LClosure = ClosureType.SideButton Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If
        If udtMeas.SeatedFigure = True Then DrawBackHipDart(BSideWaist, BSideHip)
        SkirtBackPrincessHemShapes(CbHem, BCenterHem, LDart1, RDart1, DartPt1, BSideHip, BSideHem)
        ' One positive SeamAll check adds seams to both back layers.
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 0.5#) : dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - 5.0#) : dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back" : DrawText(dpP0, 113)
        ' The separation X values are stored in globals. For example, FSideHip.X = 9 gives
        ' gdSideBackXOffset = 4 and gdBackXOffset = -2.
        dpP0.X = FSideHip.X - 5.0# : dpP0.Y = 0
        SeparatePieces(113, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = FSideHip.X - 11.0# : dpP0.Y = 0
        SeparatePieces(112, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
