Partial Module modSheathSkirts



    ''' <summary>
    ''' Draws the flared princess-seam front. FlareDepth picks the branch: zero flares from the
    ''' waist, below HipDepth flares from a point on the waist-to-hip curve, equal to HipDepth
    ''' flares at the hip, and beyond HipDepth flares lower on the side seam. A negative FlareDepth
    ''' falls into the second branch.
    ''' </summary>
    Friend Sub SheathSidePrincessFlaredSkirtFront(ByRef DartPoint As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, FHip As Double)
        Dim dpFlarePt As modStructures.Point2d
        Try

            ' Points below the waist have negative Y, so lengths and depths are stored negated.
            FrontFinLength = -modStructures.udtSetting.FinLength
            SideFrontFinLength = FrontFinLength
            FLDartPoint.X = DartPoint.X
            FLDartPoint.Y = -modStructures.udtSetting.LFDartLength
            FSideHip.X = -FHip
            FSideHip.Y = -modStructures.udtSetting.HipDepth
            FSideHem.X = -FHip
            FSideHem.Y = SideFrontFinLength

            modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            ' FSideHip and FSideHem are set above so this call receives the current hip and
            ' finished-length points.
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Subtracting CfExtension lowers the hem further.
            FrontFinLength = FrontFinLength - modStructures.udtSetting.CfExtension
            SideFrontHem.X = FLDartPoint.X
            SideFrontHem.Y = FrontFinLength

            ' When the hem is level with or above the dart point, the dart point is raised by a
            ' half.
            If SideFrontHem.Y >= FLDartPoint.Y Then FLDartPoint.Y = FLDartPoint.Y + 1 / 2

            Dim dpDartPt As modStructures.Point2d

            If modStructures.udtSetting.FlareDepth = 0 Then 'Standard Calculations for determining a point using FlareDepth
                With FLDartPoint
                    dpDartPt.X = .X
                    dpDartPt.Y = .Y
                End With
                With FSideWaist
                    dpFlarePt.X = .X
                    dpFlarePt.Y = .Y
                End With
                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y
                ' The side seam turns by -dAngle and the princess seam by +dAngle. Each is the
                ' angle for one third of HemFlare, so the two seams flare away from each other.
                dAngle = modCalc.INCHtoRAD(FSideWaist, dpP1, modStructures.udtSetting.HemFlare / 3) 'Setting the angle

                modFunctionCalls.AddLineBP(WaistLeftDart, FLDartPoint)
                modMarkings.FilledRectangleMarking(FLDartPoint)

                ' LegLength is measured before FSideHem is passed again as the point to rotate, so
                ' the waist-to-hem distance is kept.
                LegLength = modCalc.LINELENGTH(FSideHem, FSideWaist)
                modCalc.LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                modFunctionCalls.AddLineBP(FSideWaist, FSideHem) 'Draws the straight line from the WaistLeft down to the Hem

                LegLength = modCalc.LINELENGTH(dpDartPt, SideFrontHem)
                modCalc.LinePt(dpDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                modFunctionCalls.AddLineBP(dpDartPt, SideFrontHem)

            ElseIf modStructures.udtSetting.FlareDepth < modStructures.udtSetting.HipDepth Then

                With FLDartPoint
                    dpDartPt.X = .X
                    dpDartPt.Y = .Y
                End With

                dpP1.X = FSideHip.X
                ' A point a quarter above the hip is the middle point of the three-point
                ' waist-to-hip curve.
                dpP1.Y = FSideHip.Y + 1 / 4
                modFunctionCalls.LocatePtArc(FSideWaist, dpP1, FSideHip, modStructures.udtSetting.FlareDepth, dpFlarePt)

                dpP1.X = dpFlarePt.X
                dpP1.Y = dpFlarePt.Y + 1 / 4
                ' Only the part of the curve from the waist down to the flare point is drawn. The
                ' straight flared side seam starts from that point.
                modFunctionCalls.AddArcBP(FSideWaist, dpP1, dpFlarePt)

                dpP1.X = dpFlarePt.X
                dpP1.Y = SideFrontHem.Y

                dAngle = modCalc.INCHtoRAD(dpFlarePt, dpP1, modStructures.udtSetting.HemFlare / 3)
                LegLength = modCalc.LINELENGTH(dpFlarePt, dpP1)
                modCalc.LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                modFunctionCalls.AddLineBP(dpFlarePt, FSideHem)

                If modStructures.udtSetting.FlareDepth >= modStructures.udtSetting.LFDartLength Then

                    With FLDartPoint
                        dpDartPt.X = .X
                        dpDartPt.Y = .Y
                    End With

                    LegLength = modCalc.LINELENGTH(dpDartPt, SideFrontHem)
                    modCalc.LinePt(dpDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    ' Garment type 3 draws no line from WaistLeftDart to the dart point. Every
                    ' other type does.
                    Select Case modLIBGlobals.giGarmentType
                        Case 3
                        Case Else
                            modFunctionCalls.AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    modFunctionCalls.AddLineBP(dpDartPt, SideFrontHem)
                    modMarkings.FilledRectangleMarking(FLDartPoint)

                Else

                    With FLDartPoint
                        dpDartPt.X = .X
                        dpDartPt.Y = .Y
                    End With

                    LegLength = modCalc.LINELENGTH(dpDartPt, SideFrontHem)
                    modCalc.LinePt(dpDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Select Case modLIBGlobals.giGarmentType
                        Case 3
                        Case Else
                            modFunctionCalls.AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    modFunctionCalls.AddLineBP(dpDartPt, SideFrontHem)
                    modMarkings.FilledRectangleMarking(FLDartPoint)

                End If

            ElseIf modStructures.udtSetting.FlareDepth = modStructures.udtSetting.HipDepth Then ' Standard calculations for determining a point using FlareDepth

                With FLDartPoint
                    dpDartPt.X = .X
                    dpDartPt.Y = -modStructures.udtSetting.LFDartLength 'Setting point of WaistLeft dart along the Left front center long
                End With

                With FSideHip
                    dpFlarePt.X = .X
                    dpFlarePt.Y = .Y
                End With

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4

                modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip) 'WaistLeft to HipLeft arc

                dpP1.X = dpFlarePt.X
                dpP1.Y = SideFrontHem.Y

                dAngle = modCalc.INCHtoRAD(dpFlarePt, dpP1, modStructures.udtSetting.HemFlare / 3) 'Setting the angle
                LegLength = modCalc.LINELENGTH(dpFlarePt, dpP1)
                modCalc.LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                modFunctionCalls.AddLineBP(dpFlarePt, FSideHem)

                If modStructures.udtSetting.FlareDepth >= modStructures.udtSetting.LFDartLength Then

                    ' The flare depth reaches the dart point, so the princess seam drops straight
                    ' from the dart point to hip level before it angles out.
                    dpDartPt.Y = FSideHip.Y

                    LegLength = modCalc.LINELENGTH(dpDartPt, SideFrontHem)
                    modCalc.LinePt(dpDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)

                    ' Unlike the previous branch, this one draws the waist dart line for every
                    ' garment type.
                    modFunctionCalls.AddLineBP(WaistLeftDart, FLDartPoint)
                    modFunctionCalls.AddLineBP(FLDartPoint, dpDartPt)
                    modFunctionCalls.AddLineBP(dpDartPt, SideFrontHem)
                    modMarkings.FilledRectangleMarking(FLDartPoint)

                Else

                    dpDartPt.Y = FLDartPoint.Y

                    LegLength = modCalc.LINELENGTH(dpDartPt, SideFrontHem)
                    modCalc.LinePt(dpDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)

                    modFunctionCalls.AddLineBP(WaistLeftDart, FLDartPoint)
                    modFunctionCalls.AddLineBP(dpDartPt, SideFrontHem)
                    modMarkings.FilledRectangleMarking(FLDartPoint)

                End If

            ElseIf modStructures.udtSetting.FlareDepth > modStructures.udtSetting.HipDepth Then

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4

                modFunctionCalls.AddArcBP(FSideWaist, dpP1, FSideHip) 'WaistLeft to HipLeft arc

                ' The flare point lies FlareDepth - HipDepth below the hip along the side seam.
                ' FlareDepth 10 and HipDepth 8 place it 2 below the hip.
                modCalc.Locate(FSideHip, FSideHem, modStructures.udtSetting.FlareDepth - modStructures.udtSetting.HipDepth, dpFlarePt)

                modFunctionCalls.AddLineBP(FSideHip, dpFlarePt)

                dpP1.X = dpFlarePt.X
                dpP1.Y = SideFrontHem.Y

                dAngle = modCalc.INCHtoRAD(dpFlarePt, dpP1, modStructures.udtSetting.HemFlare / 3) 'Setting the angle
                LegLength = modCalc.LINELENGTH(dpFlarePt, dpP1)
                modCalc.LinePt(dpFlarePt, dpP1, LegLength, -dAngle, FSideHem)
                modFunctionCalls.AddLineBP(dpFlarePt, FSideHem)

                modFunctionCalls.AddLineBP(WaistLeftDart, FLDartPoint)
                modMarkings.FilledRectangleMarking(FLDartPoint)

                With FLDartPoint
                    dpDartPt.X = .X
                    ' The princess seam drops straight to the flare level so both seams start to
                    ' flare at the same height.
                    dpDartPt.Y = dpFlarePt.Y
                End With
                modFunctionCalls.AddLineBP(FLDartPoint, dpDartPt)

                LegLength = modCalc.LINELENGTH(dpDartPt, SideFrontHem)
                modCalc.LinePt(dpDartPt, SideFrontHem, LegLength, dAngle, SideFrontHem)

                modFunctionCalls.AddLineBP(dpDartPt, SideFrontHem)

            End If

            ' The middle point of the hem curve sits 3 left of SideFrontHem at the extended hem
            ' level.
            dpP1.X = SideFrontHem.X - 3
            dpP1.Y = FrontFinLength

            modFunctionCalls.AddArcBP(FSideHem, dpP1, SideFrontHem)

            ' The global is overwritten on every call. It is the hem curve length of this piece
            ' plus the stored hem length and back extension.
            modLIBGlobals.gdFHemline = modCalc.LENGTHOFARC(SideFrontHem, dpP1, FSideHem) + modLIBGlobals.gdHemLength + modLIBGlobals.gdBHemlineExt

        Catch ex As Exception
            ' The error is reported but not rethrown, so lines drawn before the failure stay on
            ' the sheet.
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the X-dart front with a straight side seam from the hip down to the hem, on layer 1
    ''' instead of layer 7.
    ''' </summary>
    Friend Sub SheathXDartSkirtFront(ByVal FHip As Double)
        Try

            'Set Layer and Color
            modMarkings.GetLayer(iLayerNum, colLayerColor, 1)

            'First, determine garment length (i.e. CfHemline)
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem) 'Determines Front Skirt Hemline

            'Draws the X dart
            modCalcSkirtDarts.DrawSheathSkirtXDart()

            ' Same hip point as the princess front: FHip left of centre and HipDepth below the
            ' waist.
            FSideHip.X = -FHip
            FSideHip.Y = -modStructures.udtSetting.HipDepth

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            'Draw Lines for Side Seam and Hemline
            modMarkings.FilledRectangleMarking(FSideHip) 'Draws the MidHip notch
            modFunctionCalls.AddLineBP(FSideHip, FSideHem) 'Draws Left Side Seam
            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem) 'Draw HemShapes

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' No Try block here, so errors reach the caller. The layer, colour and side waist come in
    ''' ByVal and do not change the module fields.
    ''' </summary>
    Friend Sub SheathStraightSkirtFrontForSidePlacket(ByVal FSideWaist As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'Draw the front skirt with the right front facing for a side placket

        If modStructures.udtStyle.HemShape = 5 Then FSideHem.Y = FSideHem.Y - modStructures.udtSetting.FrontHemDepth
        ' Y falls toward the hem, so HemShape 5 lowers the side hem by the full FrontHemDepth and
        ' HemShape 9 lowers it by half.
        If modStructures.udtStyle.HemShape = 9 Then FSideHem.Y = FSideHem.Y - (modStructures.udtSetting.FrontHemDepth / 2)

        Dim FSeam As Double


        ' Only an unfaced, unextended, untouched straight hem gets the narrower HemWidth
        ' allowance.
        If modStructures.udtStyle.HemlineTreatment > 0 Or modStructures.udtSetting.CfExtension <> 0 Or modStructures.udtSetting.TummyAdj > 0 Or modStructures.udtStyle.HemShape <> 1 Then    ' if facing or extension then...
            FSeam = modStructures.udtSetting.SeamAll  'use hemseam (normal style allowance)
        Else    ' if straight skirt
            FSeam = modStructures.udtSetting.HemWidth 'use HemWidth (smaller style allowance)
        End If

        ' FWidth is two button widths, 0.375 of piping and SeamAll. ButtonWidth 1 and SeamAll
        ' 0.625 give 3.
        Dim FWidth As Double                                    'width of underlap
        Dim dpFLHemAll As modStructures.Point2d                 'point for hem allowance on the left that will be piped

        'openng = (button width*2)+piping width
        FWidth = modStructures.udtSetting.ButtonWidth * 2 + 0.375 + modStructures.udtSetting.SeamAll  'width of underlap + width of pipe + hem allowance

        'Determine Hem line
        modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        'determine length to drop from waist to straight line
        FSideHip.X = FSideWaist.X
        FSideHip.Y = -modStructures.udtSetting.HipDepth

        Dim dpFLWaistAll As New modStructures.Point2d           'a point to represent an endpoint on the InnerNotch
        Dim dpFLHemEnd As modStructures.Point2d
        dpFLWaistAll.X = FSideHip.X                             'a point to represent an endpoint on the InnerNotch
        dpFLWaistAll.Y = FSideWaist.Y                           'a point to represent an endpoint on the InnerNotch
        ' The underlap edge runs FWidth left of the side hem, from waist height down to the hem.
        dpFLHemAll.X = FSideHem.X - FWidth                      'sets the end of the seam allowance (for hemcurve) to designated width
        dpFLHemAll.Y = dpFLWaistAll.Y                           'sets drop point for one point of pipe line.  Subsequent point will be HemCurve.
        dpFLHemEnd.X = dpFLHemAll.X                             'put this in a point to draw the curve from
        dpFLHemEnd.Y = FSideHem.Y                               'put this in a point to draw the curve from
        ' Shapes 5 and 9 drop the underlap hem end again, measured from the current FSideHem.Y.
        If modStructures.udtStyle.HemShape = 5 Then dpFLHemEnd.Y = FSideHem.Y - modStructures.udtSetting.FrontHemDepth
        If modStructures.udtStyle.HemShape = 9 Then dpFLHemEnd.Y = FSideHem.Y - modStructures.udtSetting.FrontHemDepth / 2

        'Set to Marking layer and color
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, colLayerColor)

        'draw markings and stitchline for front hem on layer "markings" so it doesn't graph
        modMarkings.DrawMarkings(FSideWaist, FSideHem)

        'draw extended curve for extended skirt and facing
        modFunctionCalls.AddLineBP(dpFLHemAll, dpFLHemEnd)

        Dim dpBandTop As modStructures.Point2d
        Dim dpBandBottom As modStructures.Point2d
        ' The button band marking runs down the middle of the underlap, 1.5 left of the side hem
        ' when FWidth is 3.
        dpBandTop.X = FSideHem.X - (FWidth / 2)
        dpBandTop.Y = dpFLHemAll.Y
        dpBandBottom.X = dpBandTop.X
        dpBandBottom.Y = dpFLHemEnd.Y                           'determine hem shape at hemline (assume hem does not have facing)

        'Add seam and patter marking built in for ButtonBand
        modMarkings.DrawMarkings(dpBandTop, dpBandBottom)

        dpP0.X = FSideHem.X
        dpP0.Y = dpFLHemEnd.Y

        'Draw hemline
        If modStructures.udtStyle.HemlineTreatment = 0 And modStructures.udtStyle.HemShape = 1 And modStructures.udtSetting.CfExtension = 0 Then
            modMarkings.DrawHemline(dpFLHemEnd, dpP0) 'Draw Hemline if the Hemline is not faced AND Straight Shape with No extension for Tummy ajustment in Front
        Else
            modFunctionCalls.AddLineBP(dpFLHemEnd, dpP0)
        End If

        ' Only an unfaced hemline gets seam lines here. Other treatments draw none.
        Select Case modStructures.udtStyle.HemlineTreatment
            Case 0  'if straight hemline (no facing)
                ' With HemShape 1, dpFLHemEnd.Y equals FSideHem.Y, so both seam lines sit FSeam
                ' below the same hem level.
                If modStructures.udtSetting.SeamAll > 0 And modStructures.udtStyle.HemShape = 1 Then
                    dpP0.X = dpFLHemEnd.X - modStructures.udtSetting.SeamAll
                    dpP0.Y = dpFLHemEnd.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = dpFLHemEnd.Y - FSeam
                    modMarkings.DrawHemlineSeam(dpP0, dpP1) 'add seam to the left of the pipe
                    dpP0.X = FSideHem.X                     'sets to grain line on front
                    dpP0.Y = FSideHem.Y - FSeam             'sets end of line
                    dpP1.X = dpFLHemEnd.X - modStructures.udtSetting.SeamAll
                    dpP1.Y = dpP0.Y
                    modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        '****Draws the shape of the hem****
        modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)

        'Added code to include a Front Kick Pleat
        If modStructures.udtStyle.FKickPleat = True Then modMarkings.DrawFrontKickPleat(CfHem.Y)

    End Sub

    ''' <summary>
    ''' The mirror of the front placket. The underlap extends right with one button width, and there
    ''' is no Try block, so errors reach the caller.
    ''' </summary>
    Friend Sub SheathStraightSkirtBackForSidePlacket(ByVal BSideWaist As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'draw the back right front

        If modStructures.udtStyle.HemShape = 5 Then BSideHem.Y = BSideHem.Y - modStructures.udtSetting.FrontHemDepth
        ' The back uses FrontHemDepth for shapes 5 and 9 as well.
        If modStructures.udtStyle.HemShape = 9 Then BSideHem.Y = BSideHem.Y - modStructures.udtSetting.FrontHemDepth / 2

        Dim BSeam As Double

        If modStructures.udtStyle.HemlineTreatment > 0 Or modStructures.udtSetting.CbExtension <> 0 Or modStructures.udtStyle.HemShape <> 1 Then  'if extension or facing extension
            ' A pleated hem keeps the narrower HemWidth even when it is extended or faced.
            If modStructures.udtStyle.HemShape = 6 Then ' if pleated skirt
                BSeam = modStructures.udtSetting.HemWidth    'use HemWidth (smaller style allowance)
            Else      ' if other style allowance
                BSeam = modStructures.udtSetting.SeamAll    'use hemseam (normal style allowance)
            End If
        Else  ' if straight skirt
            BSeam = modStructures.udtSetting.HemWidth       'use HemWidth (smaller style allowance)
        End If

        Dim bWidth As Double                                'width of underlap
        Dim dpBLHemAll As modStructures.Point2d

        ' bWidth has a single button width. ButtonWidth 1 and SeamAll 0.625 give 2.
        bWidth = modStructures.udtSetting.ButtonWidth + 0.375 + modStructures.udtSetting.SeamAll

        Dim BChestWidth As Double
        Dim BChestLength As Double
        modDartCalculations.GetChest(BChestWidth, BChestLength)
        ' The side point sits gdBodyWidth - BChestLength left of centre, at waist height. Body
        ' width 10 and chest length 1.5 give -8.5.
        BSideHip.X = -(modLIBGlobals.gdBodyWidth - BChestLength)
        BSideHip.Y = BSideWaist.Y

        'Determine hemline.
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Dim dpBLWaistALL As New modStructures.Point2d
        Dim dpBLHemEnd As modStructures.Point2d
        dpBLWaistALL.X = BSideHip.X         'a point to represent an endpoint on the InnerNotch
        dpBLWaistALL.Y = BSideWaist.Y       'a point to represent an endpoint on the InnerNotch
        dpBLHemAll.X = BSideHem.X + bWidth  'sets the end of the hem line (facing width) to designated width
        dpBLHemAll.Y = dpBLWaistALL.Y       'sets drop point for one point of pipe line.  Subsequent point will be HemCurve.F
        dpBLHemEnd.X = dpBLHemAll.X         'a point to draw hemline from
        dpBLHemEnd.Y = BSideHem.Y           '"
        If modStructures.udtStyle.HemShape = 5 Then dpBLHemEnd.Y = BSideHem.Y - modStructures.udtSetting.FrontHemDepth
        If modStructures.udtStyle.HemShape = 9 Then dpBLHemEnd.Y = BSideHem.Y - modStructures.udtSetting.FrontHemDepth / 2

        'Set to Marking layer and color
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, colLayerColor)

        'draw markings and stitchline for front hem on layer "markings" so it doesn't graph
        modMarkings.DrawMarkings(BSideHip, BSideHem)

        'draw extended curve for extended skirt and facing
        modFunctionCalls.AddLineBP(dpBLHemAll, dpBLHemEnd)

        P0.X = BSideHem.X + (bWidth / 2)    'pick a point on the line to draw the hem allows from
        P0.Y = dpBLHemAll.Y                 'pick a point on the line to draw the hem allowance from
        P1.X = P0.X                         '"
        P1.Y = dpBLHemEnd.Y                 '"

        'Add seam and patter marking built in for ButtonBand
        modMarkings.DrawMarkings(P0, P1)

        dpP0.X = BSideHem.X
        dpP0.Y = dpBLHemEnd.Y

        'Draw hemline
        If modStructures.udtStyle.HemlineTreatment = 0 And (modStructures.udtStyle.HemShape = 1 Or modStructures.udtStyle.HemShape = 4 Or modStructures.udtStyle.HemShape = 6) And modStructures.udtSetting.CbExtension = 0 Then
            modMarkings.DrawHemline(dpBLHemEnd, dpP0)
        Else
            modFunctionCalls.AddLineBP(dpBLHemEnd, dpP0) 'draw the actual hemline
        End If

        Select Case modStructures.udtStyle.HemlineTreatment
            Case 0  'if straight hemline
                ' This reads as (SeamAll > 0 And shape 1) Or shape 4 Or shape 6, so shapes 4 and 6
                ' draw seam lines even when SeamAll is zero.
                If modStructures.udtSetting.SeamAll > 0 And modStructures.udtStyle.HemShape = 1 Or modStructures.udtStyle.HemShape = 4 Or modStructures.udtStyle.HemShape = 6 Then
                    ' The back seam lines go right of the underlap, mirroring the front.
                    dpP0.X = dpBLHemEnd.X + modStructures.udtSetting.SeamAll
                    dpP0.Y = dpBLHemEnd.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = dpBLHemEnd.Y - BSeam
                    modMarkings.DrawHemlineSeam(dpP0, dpP1) 'add seam to the left of the pipe
                    dpP0.X = BSideHem.X                     'sets to grain line on front
                    dpP0.Y = BSideHem.Y - BSeam             'sets end of line
                    dpP1.X = dpBLHemEnd.X + modStructures.udtSetting.SeamAll
                    dpP1.Y = dpP0.Y
                    modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End If
            ' Faced treatments draw no seam lines in this routine.
            Case 1  'if facing
            Case 2  'if facing 2
            Case 3  'if faced with FrontUnderlap unfinished
        End Select

        '****Draws the shape of the hem****
        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)

        'Added code to include a Back Kick Pleat
        If modStructures.udtStyle.BKickPleat = True Then modMarkings.DrawBackKickPleat(BSideHem.Y)
    End Sub

End Module
