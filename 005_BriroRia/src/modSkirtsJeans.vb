''' <summary>
''' Drafts a yoked jeans skirt: the front on layer 108, the back below a yoke line on layer 112, and
''' the back yoke on layer 132. YokeJeansSkirt draws the front and then calls the back and the yoke
''' routines in turn. The module-level points and lengths are state shared by the three routines.
''' YokeJeansSkirtBack sets BackYokePt, YokeSideWaist and gdYokeLength, and JeansSkirtYoke reads
''' them, so the yoke must be drafted after the back. Each routine reloads the dress or skirt
''' measurements according to giGarmentType before drawing.
''' </summary>
Module modSkirtsJeans
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim BackYokePt As Point2d
    Dim YokeSideWaist As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FCwd As Double
    Dim BCwd As Double
    Dim BDart As Double
    Dim FDart As Double
    Dim LegLength As Double
    Dim FSideWaist As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d


    Friend Sub YokeJeansSkirt()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Only garment types 3 and 8 load measurements here; any other value leaves the shared
            ' fields holding whatever they held before.
            Select Case giGarmentType
                Case 3
                    Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case 8
                    Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            dpP1.X = 0
            dpP1.Y = CfWaistPt.Y
            AddLineBP(FSideWaist, CfWaistPt)
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            ' dpP1, a quarter above FSideHip, is the middle point of the three-point hip curve
            ' from the side waist.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)

            Call FilledRectangleMarking(FSideHip)
            If udtStyle.SsBoxPleat Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            Call SkirtFrontHemShapes(CfHem, FSideHem)
            'Does not apply to Jeans only Front Skirt Markings
            If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            'Add seams to sketch out separately
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            'Add piece name
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            YokeJeansSkirtBack()

            Call JeansSkirtYoke()

        Catch ex As Exception
            ' ExMethod is this routine's name, so errors raised inside the back or yoke routines
            ' are reported under YokeJeansSkirt.
            Dim ExMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(ExMethod, ex)
        End Try
    End Sub

    Friend Sub YokeJeansSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        If giGarmentType = 3 Then
            Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        Else
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End If
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' The back piece's centre starts 3 below the waist, on the yoke line, and its seams run
        ' from there to the hem.
        BackYokePt.X = CbWaistPt.X
        BackYokePt.Y = CbWaistPt.Y - 3
        Call SkirtBackSeams(BackYokePt, CbHem)
        'need to find point for yoke line on hip curve here 
        ' then locate 3"
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' YokeSideWaist is found 1.5 along the hip curve from BSideWaist; only the curve below it,
        ' down to BSideHip, belongs to the back piece.
        Call LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)
        Call AddArcBP(BSideHip, dpP1, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)

        ' gdYokeLength keeps the straight yoke-line length so that the yoke's lower edge can be
        ' set to match it.
        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)

        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        Call FilledRectangleMarking(BSideHip)
        Call SkirtBackHemShapes(CbHem, BSideHem)

        'Add seams to sketch out separately
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

        'Add piece name
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 6
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        'Separate pieces
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)
    End Sub

    Friend Sub JeansSkirtYoke()
        Dim sdp As Point2d
        Dim cdp As Point2d
        Dim bdp As Point2d
        Dim dInc As Double
        If giGarmentType = 3 Then
            Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        Else
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End If
        ' CalcOneBackSkirtDartPoint supplies bdp, sdp and cdp; dInc is the angle CalcAngle returns
        ' for them, and the side waist and yoke side points are both turned by it about bdp below.
        Call CalcOneBackSkirtDartPoint(cdp, sdp, bdp)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        dInc = CalcAngle(bdp, sdp, cdp)
        dpP1.X = CbWaistPt.X
        ' dpP1 and dpP0 extend the centre back line by SeamAll past the waist and past the yoke
        ' line for DrawCB; a zipper closure gets only the plain line between the waist and the
        ' yoke point.
        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
        Select Case udtStyle.LClosure
            Case taZipper
                AddLineBP(CbWaistPt, BackYokePt)
            Case Else
                dpP0.X = BackYokePt.X
                dpP0.Y = BackYokePt.Y - udtSetting.SeamAll
                Call DrawCB(dpP0, dpP1)
        End Select

        LegLength = LINELENGTH(bdp, BSideWaist)
        LinePt(bdp, BSideWaist, LegLength, dInc, BSideWaist)
        LegLength = LINELENGTH(bdp, YokeSideWaist)
        LinePt(bdp, YokeSideWaist, LegLength, dInc, YokeSideWaist)
        ' After turning, YokeSideWaist is reset to gdYokeLength from BackYokePt along the new
        ' direction, so the yoke's lower edge stays as long as the back piece's yoke line: a back
        ' yoke line of 9 keeps the yoke edge at 9.
        Locate(BackYokePt, YokeSideWaist, gdYokeLength, YokeSideWaist)
        dpP0.X = CbWaistPt.X + 0.25
        ' The waist curve passes through a point 0.25 right of and 0.05 above CbWaistPt, and
        ' gdBWaistLength is measured along that arc, not as a straight line.
        dpP0.Y = CbWaistPt.Y + 0.05
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)

        'Add seams to sketch out separately
        If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)

        'Add piece name
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, 132)

        'Separate pieces
        dpP0.X = -8
        ' The yoke is moved by its own offset, so it lands clear of the front and back pieces.
        dpP0.Y = 3
        Call SeparatePieces(132, dpP0)
    End Sub

End Module
