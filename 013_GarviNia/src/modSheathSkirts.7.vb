' Drafts the back of three sheath-skirt variants: a flared princess back cut into three panels, a
' straight back with an action pleat, and a flared back with an action panel. Each routine places
' points below a waist at Y = 0, so depths from settings such as HipDepth and FinLength are
' negated. Each then draws lines, arcs and markings on the layer most recently chosen with
' GetLayer. Points, the flare angle dAngle and the working length LegLength live in shared module
' state, and the princess routine relies on values that one panel leaves behind for the next. Each
' routine stores the total back hem width in gdBHemline and then hands its hem points to the
' hem-allowance drawing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module modSheathSkirts


    ''' <summary>
    ''' Draws the side-back panel on layer 6, the second back panel on layer 8 and the centre-back
    ''' panel on layer 2, in that order. The order matters because the second and centre panels
    ''' reuse dAngle, BSideFlareEnd and SideBackTop as the earlier panels left them. The first panel
    ''' branches on FlareDepth against HipDepth, while the second and centre panels branch on
    ''' FlareDepth against LBDartLength. Each panel's hem width is added into gdBHemline.
    ''' </summary>
    Friend Sub SheathPrincessPanelFlaredSkirtBack(ByVal BUDartPoint As modStructures.Point2d, ByVal SideBUDartPoint As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal SideWaistRightDart As modStructures.Point2d, ByVal SideWaistLeftDart As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)
        ' Marks where the flaring of the side seam starts; it also goes to the hem-allowance
        ' drawing at the end.
        Dim BSideFlareEnd As modStructures.Point2d

        ' The finished length as a negative Y. Every unflared hem point starts at this level
        ' before it is swung.
        BackFinLength = -(modStructures.udtSetting.FinLength)

        BLDartPoint.X = BUDartPoint.X
        ' Both lower dart points sit LBDartLength below the waist, straight under their upper dart
        ' points.
        BLDartPoint.Y = -(modStructures.udtSetting.LBDartLength)

        SideBLDartPoint.X = SideBUDartPoint.X
        SideBLDartPoint.Y = -(modStructures.udtSetting.LBDartLength)

        'Locating BSideHemPt
        BSideHip.X = -(modLIBGlobals.gdBodyWidth - BHip)
        ' Puts the hip point at hip depth, inward from the body width by BHip. For example,
        ' gdBodyWidth 10 and BHip 9.5 give X = -0.5.
        BSideHip.Y = -(modStructures.udtSetting.HipDepth)

        modMarkings.GetLayer(iLayerNum, colLayerColor, 6)
        ' Fills CbHem and BSideHem from the hip point. Every later hem point is snapped to
        ' CbHem.Y.
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SideBackHem.X = SideBLDartPoint.X
        SideBackHem.Y = BackFinLength


        Dim SideBackBottom As New modStructures.Point2d
        Dim SideBackTop As New modStructures.Point2d
        Dim Legline As modStructures.Point2d

        SideBackBottom.X = SideBUDartPoint.X
        ' Starts the side panel's inner hem straight below the upper side dart, at the side hem
        ' level.
        SideBackBottom.Y = BSideHem.Y


        ' With no flare depth, the side seam flares from the waist itself and the panel's inner
        ' edge swings from the lower dart point.
        If modStructures.udtSetting.FlareDepth = 0 Then

            SideBackTop.X = SideBLDartPoint.X
            SideBackTop.Y = SideBLDartPoint.Y

            BSideFlareEnd.X = BSideWaist.X
            BSideFlareEnd.Y = BSideWaist.Y

            dpP1.X = BSideWaist.X
            dpP1.Y = SideBackHem.Y

            ' The flare angle is taken over the vertical drop from the side waist to finished
            ' length, using one fifth of HemFlare. For example, HemFlare 5 passes 1.
            dAngle = modCalc.INCHtoRAD(BSideWaist, dpP1, (modStructures.udtSetting.HemFlare / 5))

            ' Garment type 3 skips the dart leg here. The same rule recurs at every dart leg in
            ' this routine except the Else branch below.
            Select Case modLIBGlobals.giGarmentType

                Case 3
                    'drawing back dart on garment line
                Case Else
                    'drawing back dart
                    modFunctionCalls.AddLineBP(SideWaistRightDart, SideBLDartPoint)

            End Select

            modMarkings.FilledCircleMarking(SideBLDartPoint)


            ' drawing princess flared part
            'calculating hem length

            LegLength = modCalc.LINELENGTH(BSideHem, BSideWaist) 'calculate length of hem
            'locating new flared BSideHem
            modCalc.LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

            ' After the swing, the hem end is put back on the centre-back hem level, so all hem
            ' points share one Y whatever the angle.
            BSideHem.Y = CbHem.Y
            ' Prevents a zero-height seam when the waist and hem share a Y.
            If BSideWaist.Y <> BSideHem.Y Then
                modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If


            ' getting the new length of  upper darts ( this is done because sideline brings side up)
            LegLength = modCalc.LINELENGTH(SideBackTop, SideBackBottom)
            'locating new SideBDartPt

            modCalc.LinePt(SideBackTop, SideBackBottom, LegLength, -dAngle, SideBackBottom)
            ' The inner edge uses -dAngle, so it swings the opposite way from the side seam and
            ' the panel widens at both edges.
            SideBackBottom.Y = CbHem.Y
            modFunctionCalls.AddLineBP(SideBackTop, SideBackBottom)

        ElseIf modStructures.udtSetting.FlareDepth < modStructures.udtSetting.HipDepth Then

            'drawing flaring from waist to CbHem at one point

            SideBackTop.X = SideBLDartPoint.X
            ' With a flare depth above hip depth, the flare starts partway down the curved
            ' waist-to-hip seam.
            SideBackTop.Y = SideBLDartPoint.Y


            dpP1.X = BSideHip.X
            ' The middle point of the waist-to-hip curve sits 0.25 above the hip point, which
            ' bends the seam outward.
            dpP1.Y = BSideHip.Y + 0.25

            ' Finds the point FlareDepth along that curve and stores it in BSideFlareEnd, where
            ' the flared side seam begins.
            modFunctionCalls.LocatePtArc(BSideWaist, dpP1, BSideHip, modStructures.udtSetting.FlareDepth, BSideFlareEnd)

            'drawing round waistline
            dpP1.X = BSideFlareEnd.X
            dpP1.Y = BSideFlareEnd.Y + 0.25
            ' Redraws only the part of the curve from the waist to the flare start.
            modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideFlareEnd)

            'adding flared darts
            'to calculate the angle of the flare, use length of rise pt and Cbhem
            dpP1.X = BSideFlareEnd.X
            dpP1.Y = SideBackBottom.Y
            ' From here on the angle is measured from the flare start down to the side hem level,
            ' not from the waist.
            dAngle = modCalc.INCHtoRAD(BSideFlareEnd, dpP1, (modStructures.udtSetting.HemFlare / 5))

            LegLength = modCalc.LINELENGTH(BSideFlareEnd, dpP1) 'this is the length of the hem from the point created by sideline
            modCalc.LinePt(BSideFlareEnd, dpP1, LegLength, dAngle, BSideHem) 'this is the new hempt of the flare

            BSideHem.Y = CbHem.Y
            modFunctionCalls.AddLineBP(BSideFlareEnd, BSideHem)

            'checking if the darts are scrolling out and therefore having an effect
            If modStructures.udtSetting.FlareDepth >= modStructures.udtSetting.LBDartLength Then

                'first getting the  new length of  upper darts

                SideBackTop.X = SideBLDartPoint.X
                SideBackTop.Y = SideBLDartPoint.Y

                LegLength = modCalc.LINELENGTH(SideBackTop, SideBackBottom)

                modCalc.LinePt(SideBackTop, SideBackBottom, LegLength, -dAngle, SideBackBottom)

                Select Case modLIBGlobals.giGarmentType
                    Case 3
                        'drawing back dart on garment line
                    Case Else
                        'drawing back dart
                        modFunctionCalls.AddLineBP(SideWaistRightDart, SideBLDartPoint)

                End Select

                SideBackBottom.Y = CbHem.Y
                modFunctionCalls.AddLineBP(SideBackTop, SideBackBottom)
                modMarkings.FilledCircleMarking(SideBLDartPoint)

            Else

                SideBackTop.X = SideBLDartPoint.X
                SideBackTop.Y = SideBLDartPoint.Y

                LegLength = modCalc.LINELENGTH(SideBackTop, SideBackBottom)
                modCalc.LinePt(SideBackTop, SideBackBottom, LegLength, -dAngle, SideBackBottom)
                modFunctionCalls.AddLineBP(SideWaistRightDart, SideBLDartPoint)
                SideBackBottom.Y = CbHem.Y
                modFunctionCalls.AddLineBP(SideBackTop, SideBackBottom)
                modMarkings.FilledCircleMarking(SideBLDartPoint)

            End If


        ElseIf modStructures.udtSetting.FlareDepth = modStructures.udtSetting.HipDepth Then

            SideBackTop.X = SideBLDartPoint.X
            ' With the flare exactly at hip depth, the hip point itself is where the flare starts.
            SideBackTop.Y = -(modStructures.udtSetting.LBDartLength)

            BSideFlareEnd.X = BSideHip.X
            BSideFlareEnd.Y = BSideHip.Y

            'reinforce waistline
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            ' Draws the full waist-to-hip curve, since the flare starts at its end.
            modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)

            dpP1.X = BSideFlareEnd.X
            dpP1.Y = SideBackBottom.Y

            dAngle = modCalc.INCHtoRAD(BSideHip, dpP1, (modStructures.udtSetting.HemFlare / 5))

            ' drawing princess flared part
            'calculating hem length

            LegLength = modCalc.LINELENGTH(BSideFlareEnd, dpP1)

            '   'locating new flared BSideHemPt
            modCalc.LinePt(BSideFlareEnd, dpP1, LegLength, dAngle, BSideHem)
            BSideHem.Y = CbHem.Y
            modFunctionCalls.AddLineBP(BSideHip, BSideHem)

            If modStructures.udtSetting.FlareDepth >= modStructures.udtSetting.LBDartLength Then

                ' Moves the top of the inner edge down to hip level. The seam from the lower dart
                ' point to that level is drawn separately below.
                SideBackTop.Y = BSideHip.Y

                'first getting the  new length of  upper darts

                LegLength = modCalc.LINELENGTH(SideBackTop, SideBackBottom)

                'locating new SideBDartPt

                modCalc.LinePt(SideBackTop, SideBackBottom, LegLength, -dAngle, SideBackBottom)
                ' BSideHem.Y already equals CbHem.Y at this point, so this and the later
                ' assignment give the same level.
                SideBackBottom.Y = BSideHem.Y

                Select Case modLIBGlobals.giGarmentType
                    Case 3
                        'drawing back dart on garment line

                    Case Else
                        'drawing back dart
                        modFunctionCalls.AddLineBP(SideWaistRightDart, SideBLDartPoint)

                End Select
                modFunctionCalls.AddLineBP(SideBLDartPoint, SideBackTop)

                SideBackBottom.Y = CbHem.Y
                modFunctionCalls.AddLineBP(SideBackTop, SideBackBottom)

                modMarkings.FilledCircleMarking(SideBLDartPoint)
            Else

                ' Here the inner edge swings from the lower dart point itself.
                SideBackTop.Y = SideBLDartPoint.Y
                LegLength = modCalc.LINELENGTH(SideBackTop, SideBackBottom)

                'locating new SideBDartPt
                modCalc.LinePt(SideBackTop, SideBackBottom, LegLength, -dAngle, SideBackBottom)

                SideBackBottom.Y = BSideHem.Y

                Select Case modLIBGlobals.giGarmentType

                    Case 3
                        'drawing back dart on garment line
                    Case Else
                        'drawing back dart
                        modFunctionCalls.AddLineBP(SideWaistRightDart, SideBLDartPoint)

                End Select
                modFunctionCalls.AddLineBP(SideBackTop, SideBackBottom)

                modMarkings.FilledCircleMarking(SideBLDartPoint)
            End If
        ElseIf modStructures.udtSetting.FlareDepth > modStructures.udtSetting.HipDepth Then

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' Deeper than hip depth: the full hip curve is drawn and the flare starts further down
            ' the straight side seam.
            modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)

            'locating the flare rise point
            modCalc.Locate(BSideHip, BSideHem, modStructures.udtSetting.FlareDepth - modStructures.udtSetting.HipDepth, BSideFlareEnd)
            ' Locates the flare start FlareDepth minus HipDepth along the hip-to-hem line, using
            ' the unswung hem from CalcBackSkirtHemline. For example, FlareDepth 12 and HipDepth 8
            ' put it 4 below the hip.
            modFunctionCalls.AddLineBP(BSideHip, BSideFlareEnd)

            'adding flared darts
            'to calculate the angle of the flare, use length of rise pt and Cbhem
            dpP1.X = BSideFlareEnd.X
            dpP1.Y = SideBackBottom.Y
            dAngle = modCalc.INCHtoRAD(BSideFlareEnd, dpP1, (modStructures.udtSetting.HemFlare / 5))

            LegLength = modCalc.LINELENGTH(BSideFlareEnd, dpP1) 'this is the length of the hem from the point created by sideline
            modCalc.LinePt(BSideFlareEnd, dpP1, LegLength, dAngle, BSideHem) 'this is the new hempt of the flare
            BSideHem.Y = CbHem.Y
            modFunctionCalls.AddLineBP(BSideFlareEnd, BSideHem)

            modFunctionCalls.AddLineBP(SideWaistRightDart, SideBLDartPoint)
            modMarkings.FilledCircleMarking(SideBLDartPoint)

            'getting the new length of the side seam

            SideBackTop.X = SideBLDartPoint.X
            ' The inner edge runs straight down from the lower dart point to the flare-start level
            ' before it swings.
            SideBackTop.Y = BSideFlareEnd.Y

            modFunctionCalls.AddLineBP(SideBLDartPoint, SideBackTop)

            LegLength = modCalc.LINELENGTH(SideBackTop, SideBackBottom)
            modCalc.LinePt(SideBackTop, SideBackBottom, LegLength, -dAngle, SideBackBottom)
            SideBackBottom.Y = BSideHem.Y
            'drawing back dart on garment line
            modFunctionCalls.AddLineBP(SideBackTop, SideBackBottom)

        End If

        ' Keeps the top of the side panel's inner edge. SideBackTop is overwritten by the later
        ' panels, and this copy goes to the hem allowances.
        Legline.X = SideBackTop.X
        Legline.Y = SideBackTop.Y

        modMarkings.DrawHemline(BSideHem, SideBackBottom)

        'get length of back side first
        Dim BSideLength As Double = modCalc.LINELENGTH(BSideHem, SideBackBottom)


        '--------------SECOND BACK PANEL---------------------------------

        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

        ' Resets the hem point of the second panel's outer edge under the centre-side lower dart,
        ' at finished length.
        SideBackHem.X = BLDartPoint.X
        SideBackHem.Y = BackFinLength

        Dim InnerBackBottom As modStructures.Point2d
        InnerBackBottom.X = SideBUDartPoint.X
        ' The inner edge of the second panel starts from the same X and hem level as the side
        ' panel's inner edge.
        InnerBackBottom.Y = BSideHem.Y


        ' Only this branch recomputes dAngle. The other two branches reuse the angle left by the
        ' side panel.
        If modStructures.udtSetting.FlareDepth = 0 Then

            SideBackTop.X = BLDartPoint.X
            SideBackTop.Y = BLDartPoint.Y

            BSideFlareEnd.X = SideBLDartPoint.X
            BSideFlareEnd.Y = SideBLDartPoint.Y

            dpP1.X = SideBLDartPoint.X
            dpP1.Y = InnerBackBottom.Y

            ' Measures the angle from the side lower dart point down to the hem level.
            dAngle = modCalc.INCHtoRAD(SideBLDartPoint, dpP1, (modStructures.udtSetting.HemFlare / 5))

            Select Case modLIBGlobals.giGarmentType
                Case 3
                    'drawing back dart on garment line
                Case Else
                    'drawing back dart
                    modFunctionCalls.AddLineBP(WaistRightDart, BLDartPoint)
            End Select

            Select Case modLIBGlobals.giGarmentType
                Case 3
                    'drawing back dart on garment line
                Case Else
                    'drawing back dart
                    modFunctionCalls.AddLineBP(SideWaistLeftDart, SideBLDartPoint)
            End Select

            modMarkings.FilledCircleMarking(BLDartPoint)
            ' Marks both lower dart points with filled circles. The branches below use filled
            ' rectangles instead.
            modMarkings.FilledCircleMarking(SideBLDartPoint)

            ' drawing princess flared part
            'calculating hem length

            LegLength = modCalc.LINELENGTH(InnerBackBottom, SideBLDartPoint) 'calculate length of hem
            'locating new flared BSideHemPt
            modCalc.LinePt(SideBLDartPoint, InnerBackBottom, LegLength, dAngle, InnerBackBottom)

            InnerBackBottom.Y = CbHem.Y
            modFunctionCalls.AddLineBP(SideBLDartPoint, InnerBackBottom)
            ' getting the new length of  upper darts ( this is done because sideline brings side up)
            LegLength = modCalc.LINELENGTH(SideBackTop, SideBackHem)
            ' The outer edge swings by -dAngle, opposite to the inner edge, so the panel widens on
            ' both sides.
            modCalc.LinePt(SideBackTop, SideBackHem, LegLength, -dAngle, SideBackHem)
            ' Snaps the outer hem to the inner hem's level, which is CbHem.Y.
            SideBackHem.Y = InnerBackBottom.Y

            modFunctionCalls.AddLineBP(SideBackTop, SideBackHem)

        ElseIf modStructures.udtSetting.FlareDepth >= modStructures.udtSetting.LBDartLength Then

            SideBackTop.X = SideBLDartPoint.X
            ' Reads BSideFlareEnd.Y as the side panel left it, before the next line replaces it
            ' with the flare depth.
            SideBackTop.Y = BSideFlareEnd.Y

            BSideFlareEnd.X = SideBLDartPoint.X
            ' From here on, BSideFlareEnd is the flare start FlareDepth below the waist, and it is
            ' handed to the hem allowances.
            BSideFlareEnd.Y = -(modStructures.udtSetting.FlareDepth)

            modFunctionCalls.AddLineBP(SideWaistLeftDart, SideBLDartPoint)
            modFunctionCalls.AddLineBP(SideBLDartPoint, SideBackTop)
            LegLength = modCalc.LINELENGTH(SideBackTop, InnerBackBottom)
            ' In this branch the inner edge swings by +dAngle and the outer edge by -dAngle. The
            ' Else branch uses the opposite signs.
            modCalc.LinePt(SideBackTop, InnerBackBottom, LegLength, dAngle, InnerBackBottom)
            InnerBackBottom.Y = CbHem.Y
            modFunctionCalls.AddLineBP(SideBackTop, InnerBackBottom)


            SideBackTop.X = BLDartPoint.X
            ' The outer edge starts at flare depth, under the centre-side lower dart.
            SideBackTop.Y = BSideFlareEnd.Y
            LegLength = modCalc.LINELENGTH(SideBackTop, SideBackHem)
            modCalc.LinePt(SideBackTop, SideBackHem, LegLength, -dAngle, SideBackHem)

            SideBackHem.Y = InnerBackBottom.Y

            'drawing back dart on garment line
            Select Case modLIBGlobals.giGarmentType
                Case 3
                    'drawing back dart on garment line
                Case Else
                    'drawing back dart
                    modFunctionCalls.AddLineBP(WaistRightDart, BLDartPoint)
            End Select
            ' Draws the dart leg continued from the lower dart point down to the flare start.
            modFunctionCalls.AddLineBP(BLDartPoint, SideBackTop)
            modFunctionCalls.AddLineBP(SideBackTop, SideBackHem)

            'Draw dart mark on line
            modMarkings.FilledRectangleMarking(BLDartPoint)
            modMarkings.FilledRectangleMarking(SideBLDartPoint)

        Else

            SideBackTop.X = SideBLDartPoint.X
            SideBackTop.Y = SideBLDartPoint.Y

            BSideFlareEnd.X = SideBLDartPoint.X
            BSideFlareEnd.Y = SideBLDartPoint.Y

            modFunctionCalls.AddLineBP(SideWaistLeftDart, SideBLDartPoint)

            LegLength = modCalc.LINELENGTH(SideBackTop, InnerBackBottom)
            ' Both edges swing from the lower dart points, so the vertical extensions drawn in the
            ' other branch are absent here.
            modCalc.LinePt(SideBackTop, InnerBackBottom, LegLength, -dAngle, InnerBackBottom)
            InnerBackBottom.Y = CbHem.Y
            modFunctionCalls.AddLineBP(SideBackTop, InnerBackBottom)

            SideBackTop.X = BLDartPoint.X
            SideBackTop.Y = BLDartPoint.Y
            modFunctionCalls.AddLineBP(BLDartPoint, WaistRightDart)
            modFunctionCalls.AddLineBP(BLDartPoint, SideBackTop)

            LegLength = modCalc.LINELENGTH(SideBackTop, SideBackHem)
            modCalc.LinePt(SideBackTop, SideBackHem, LegLength, dAngle, SideBackHem)

            SideBackHem.Y = InnerBackBottom.Y


            modFunctionCalls.AddLineBP(SideBackTop, SideBackHem)
            modMarkings.FilledRectangleMarking(BLDartPoint)
            modMarkings.FilledRectangleMarking(SideBLDartPoint)

        End If


        ' Draws the second panel's hem between its two swung edge points.
        modMarkings.DrawHemline(InnerBackBottom, SideBackHem)

        Dim Length2 As Double
        ' Straight hem width of the second panel, the second term of gdBHemline.
        Length2 = modCalc.LINELENGTH(InnerBackBottom, SideBackHem)


        ' *****************************-----------------BACK DRAFT HEMS ARE DRAFTED HERE-------------------------_____________________


        modMarkings.GetLayer(iLayerNum, colLayerColor, 2)

        ' The centre panel branches on LBDartLength. In every branch the centre hem is swung by
        ' whatever dAngle the second panel left.
        If modStructures.udtSetting.FlareDepth = 0 Then

            ' Garment type 3 skips the centre dart leg only in this first branch; the other two
            ' always draw it.
            Select Case modLIBGlobals.giGarmentType
                Case 3
                    'drawing back dart on garment line
                Case Else
                    'drawing back dart
                    modFunctionCalls.AddLineBP(WaistLeftDart, BLDartPoint)
            End Select

            modMarkings.FilledCircleMarking(BLDartPoint)
            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = BackFinLength
            LegLength = modCalc.LINELENGTH(BLDartPoint, BCenterHem)
            ' Swings the centre panel's edge by +dAngle from the lower dart point, so it meets the
            ' second panel's outer edge, which swung by -dAngle.
            modCalc.LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)

            BCenterHem.Y = CbHem.Y
            modFunctionCalls.AddLineBP(BLDartPoint, BCenterHem)



        ElseIf modStructures.udtSetting.FlareDepth <= modStructures.udtSetting.LBDartLength Then

            modFunctionCalls.AddLineBP(WaistLeftDart, BLDartPoint)
            modMarkings.FilledCircleMarking(BLDartPoint)

            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = BackFinLength

            LegLength = modCalc.LINELENGTH(BLDartPoint, BCenterHem)
            ' A flare depth equal to LBDartLength takes this branch, so the edge swings from the
            ' dart point itself.
            modCalc.LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)


            BCenterHem.Y = CbHem.Y
            modFunctionCalls.AddLineBP(BLDartPoint, BCenterHem)


        Else

            modFunctionCalls.AddLineBP(WaistLeftDart, BLDartPoint)
            modMarkings.FilledCircleMarking(BLDartPoint)

            ' Only X changes. Y keeps the flare-depth level set for the second panel, so
            ' SideBackTop lies FlareDepth below the waist, straight under the dart point.
            SideBackTop.X = BLDartPoint.X
            modFunctionCalls.AddLineBP(BLDartPoint, SideBackTop)

            BCenterHem.X = SideBackTop.X
            BCenterHem.Y = BackFinLength

            LegLength = modCalc.LINELENGTH(SideBackTop, BCenterHem)
            ' The centre edge swings from the flare-start point instead of the dart point.
            modCalc.LinePt(SideBackTop, BCenterHem, LegLength, dAngle, BCenterHem)


            BCenterHem.Y = CbHem.Y
            modFunctionCalls.AddLineBP(SideBackTop, BCenterHem)


        End If


        'drawing back hem
        modMarkings.DrawHemline(CbHem, BCenterHem)

        'get length of back hem
        modLIBGlobals.gdBHemline = modCalc.LINELENGTH(CbHem, BCenterHem) + BSideLength + Length2 + modLIBGlobals.gdBHemlineExt

        ' Hem allowances are drawn only when a seam allowance is set.
        If modStructures.udtSetting.SeamAll > 0 Then
            modDrawHemAllowances.DrawFlaredPrincessPanelBackHemline(CbHem, BLDartPoint, BLDartPoint, BSideFlareEnd, Legline, BCenterHem, SideBackHem, BSideHem, InnerBackBottom, SideBackBottom)
        End If

    End Sub

    ''' <summary>
    ''' Drafts a straight back with a kick pleat. It places the hip and hem points by WaistFit and
    ''' draws the side seam on layer 8. It adds optional lab-coat markings and a side vent, and then
    ''' passes the hem points to SkirtBackActionPleatHemShapes.
    ''' </summary>
    Friend Sub SheathActionPleatStraightSkirtBack(ByVal MidBSideWaist As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)
        ' A local point passed to CalcBackSkirtHemline. Its Y is read afterwards as the
        ' centre-back hem level.
        Dim BSideHemPt As modStructures.Point2d

        ' WaistFit 2 keeps the side seam straight under the waist. The other fits place the hip
        ' inward by BHip, as in the princess routine.
        If modStructures.udtStyle.WaistFit = 2 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -(modStructures.udtSetting.HipDepth)

            BSideHem.X = BSideWaist.X
            BSideHem.Y = 0
        Else
            BSideHip.X = -(modLIBGlobals.gdBodyWidth - BHip)
            BSideHip.Y = -(modStructures.udtSetting.HipDepth)
        End If

        modCalcSkirtLengths.CalcBackSkirtHemline(BSideHemPt, BSideHip, BSideHem)

        PleatSidePt.X = BSideHem.X
        ' The top of the box pleat sits KickPleatHeight above the side hem.
        PleatSidePt.Y = BSideHem.Y + modStructures.udtSetting.KickPleatHeight

        BCenterHem.X = MidBSideWaist.X
        BCenterHem.Y = BSideHemPt.Y


        modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

        Select Case modStructures.udtStyle.WaistFit

            Case 1, 3


                ' The checks run from shortest to longest hem: at or above the lower dart level,
                ' exactly at hip depth, above hip depth, otherwise below the hip.
                If BSideHem.Y >= -(modStructures.udtSetting.LBDartLength) Then
                    ' A hem shorter than the darts reaches the side seam before the hip, so
                    ' CalcBackSideHemInt gives new values for the hip and hem points.
                    modCalcSheathHemlineInt.CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)

                    ' A hem point inward of the waist, or within 0.1 of it, gets a straight seam;
                    ' otherwise a 0.25-rounded arc is drawn to the hem.
                    If BSideWaist.X > BSideHem.X Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    ElseIf (System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                ElseIf BSideHem.Y = -(modStructures.udtSetting.HipDepth) Then
                    If BSideWaist.X > BSideHem.X Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    ElseIf (System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                ElseIf BSideHem.Y > -(modStructures.udtSetting.HipDepth) Then
                    modCalcSheathHemlineInt.CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
                    If BSideWaist.X > BSideHem.X Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    ElseIf (System.Math.Abs(BSideHem.X - BSideWaist.X) < 0.1) Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X
                        dpP1.Y = BSideHem.Y + 0.25
                        modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If

                Else

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25

                    'Check if the hip point is in a stright line with the sidewaist pt:
                    If (BSideWaist.X > dpP1.X) Then

                        modFunctionCalls.AddLineBP(BSideWaist, BSideHip)
                    Else

                        modFunctionCalls.AddArcBP(BSideWaist, dpP1, BSideHip)
                    End If

                    dpP1.X = BSideHip.X - 0.25
                    ' The notch tick runs 0.25 to the left of the hip point.
                    dpP1.Y = BSideHip.Y

                    modMarkings.DrawNotch(BSideHip, dpP1)

                    ' With a box pleat, the seam below the hip stops at the pleat top instead of
                    ' running to the hem.
                    If (modStructures.udtStyle.SsBoxPleat) Then
                        modFunctionCalls.AddLineBP(BSideHip, PleatSidePt)
                    Else
                        modFunctionCalls.AddLineBP(BSideHip, BSideHem)
                    End If

                End If

            Case 2


                If (modStructures.udtStyle.SsBoxPleat) Then
                    modFunctionCalls.AddLineBP(BSideWaist, PleatSidePt)
                Else
                    If BSideWaist.Y <> BSideHem.Y Then
                        modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
                    End If
                End If

        End Select

        If modStructures.udtStyleText.UStyle = "Lab Coat" Then

            Select Case modStructures.udtStyle.WaistFit

                Case 2


                    ' Lab-coat markings are drawn only for finished lengths over 7. They are
                    ' placed 1 and 6 along the side seam from waist level.
                    If modStructures.udtSetting.FinLength > 7 Then
                        dpP0.X = BSideWaist.X
                        ' For WaistFit 2 the measurement starts at waist level on a straight line
                        ' to the hem. Other fits measure along the waist-to-hip curve.
                        dpP0.Y = 0
                        modCalc.Locate(dpP0, BSideHem, 1, P0)
                        modCalc.Locate(dpP0, BSideHem, 6, P1)
                        modMarkings.CircleMarking(P0)
                        modMarkings.CircleMarking(P1)
                    End If

                Case Else

                    If modStructures.udtSetting.FinLength > 7 Then
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y + 0.25

                        modFunctionCalls.LocatePtArc(BSideWaist, dpP1, BSideHip, 1, P0)
                        modFunctionCalls.LocatePtArc(BSideWaist, dpP1, BSideHip, 6, P1)
                        modMarkings.CircleMarking(P0)
                        modMarkings.CircleMarking(P1)
                    End If

            End Select

        End If

        If modStructures.udtStyle.SsBoxPleat Then
            Select Case modLIBGlobals.giGarmentType

                Case 2, 8
                    Select Case modLIBGlobals.giComponentFlag

                        Case 1, 2, 3

                            ' The vent goes on a numbered layer chosen by component flag: 105 for
                            ' flags 1 to 3, 113 for flag 5. Other flags draw no vent.
                            modMarkings.DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 105, modLayerConstants.colUSBack)

                        Case 5
                            modMarkings.DrawBackSideVent(BSideHem.Y, BSideWaist, BSideHip, BSideHem, 113, modLayerConstants.colLSBack)

                    End Select

            End Select
        End If

        ' Called whatever the WaistFit or style, with the centre hem taken from BSideHemPt.
        modDrawHemAllowances.SkirtBackActionPleatHemShapes(BSideHemPt, BCenterHem, MidBSideWaist, BSideHem)

    End Sub

    ''' <summary>
    ''' Drafts a flared back with an action panel. It swings the side seam by the full HemFlare,
    ''' curves the hem to a straight centre-back panel edge and records the hem width. Any exception
    ''' is reported through GeneralError with this method's name rather than rethrown.
    ''' </summary>
    Friend Sub SheathActionPanelFlaredSkirtBack(ByVal MidBSideWaist As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BHip As Double)

        Try

            modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            ' BackFinLength is reset here and then lowered by CbExtension below. For example,
            ' FinLength 24 and CbExtension 1 give -25.
            BackFinLength = -(modStructures.udtSetting.FinLength)

            BSideHip.X = -(modLIBGlobals.gdBodyWidth - BHip)
            BSideHip.Y = -(modStructures.udtSetting.HipDepth)

            BCenterHem.X = MidBSideWaist.X
            BCenterHem.Y = CbHem.Y

            modMarkings.GetLayer(iLayerNum, colLayerColor, 8)

            ' Runs again now that BSideHip holds this skirt's hip point. The CbHem and BSideHem
            ' used below come from this call.
            modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            BackFinLength = BackFinLength - modStructures.udtSetting.CbExtension

            dpP1.X = BSideWaist.X
            dpP1.Y = BCenterHem.Y

            ' Unlike the princess panels, the full HemFlare is used for the side seam angle.
            dAngle = modCalc.INCHtoRAD(BSideWaist, dpP1, modStructures.udtSetting.HemFlare)

            ' The straight panel edge is drawn on layer 8 and again on layer 2 further down, so it
            ' appears on both.
            modFunctionCalls.AddLineBP(MidBSideWaist, BCenterHem)

            LegLength = modCalc.LINELENGTH(BSideHem, BSideWaist)
            modCalc.LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

            If BSideWaist.Y <> BSideHem.Y Then
                modFunctionCalls.AddLineBP(BSideWaist, BSideHem)
            End If

            dpP1.X = BCenterHem.X + 3
            ' The middle point of the hem curve lies 3 right of the centre-back hem, at the
            ' extended finished length.
            dpP1.Y = BackFinLength

            ' With a hemline treatment, a plain arc is drawn; otherwise the hemline curve marking
            ' is used.
            If modStructures.udtStyle.HemlineTreatment > 0 Then
                modFunctionCalls.AddArcBP(BSideHem, dpP1, BCenterHem)
            Else
                modMarkings.DrawHemlineCurve(BSideHem, dpP1, BCenterHem)
            End If
            ' LegLength now holds the arc length from BSideHem through dpP1 to BCenterHem, and it
            ' feeds gdBHemline.
            LegLength = modCalc.LENGTHOFARC(BSideHem, dpP1, BCenterHem)

            modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
            modFunctionCalls.AddLineBP(MidBSideWaist, BCenterHem)

            If modStructures.udtStyle.HemlineTreatment > 0 Then
                ' The same treatment check picks a plain line or a hemline marking for the
                ' centre-back hem.
                modFunctionCalls.AddLineBP(CbHem, BCenterHem)
            Else
                modMarkings.DrawHemline(CbHem, BCenterHem)
            End If

            ' Sums the straight centre hem, the curved side hem and the external extension.
            modLIBGlobals.gdBHemline = modCalc.LINELENGTH(CbHem, BCenterHem) + LegLength + modLIBGlobals.gdBHemlineExt

            ' Hem allowances are drawn only when a seam allowance is set and no hemline treatment
            ' is chosen.
            If (modStructures.udtSetting.SeamAll > 0) And (modStructures.udtStyle.HemlineTreatment = 0) Then modDrawHemAllowances.DrawFlaredActionPleatBackHemline(CbHem, BCenterHem, BSideWaist, BSideHem)

            If modStructures.udtStyleText.UStyle = "Lab Coat" Then

                Select Case modStructures.udtStyle.WaistFit

                    Case 2

                        If modStructures.udtSetting.FinLength > 7 Then
                            ' For WaistFit 2, the start point is first located BSideWaist.Y along
                            ' the side seam, and both markings are measured from there.
                            modCalc.Locate(BSideWaist, BSideHem, BSideWaist.Y, dpP0)

                            modCalc.Locate(dpP0, BSideHem, 1, P0)
                            modCalc.Locate(dpP0, BSideHem, 6, P1)
                            modMarkings.CircleMarking(P0)
                            modMarkings.CircleMarking(P1)


                        End If

                    Case Else

                        If modStructures.udtSetting.FinLength > 7 Then

                            ' Other fits measure the markings from the side waist itself along the
                            ' swung seam.
                            modCalc.Locate(BSideWaist, BSideHem, 1, P0)

                            modCalc.Locate(BSideWaist, BSideHem, 6, P1)

                            modMarkings.CircleMarking(P0)
                            modMarkings.CircleMarking(P1)
                        End If

                End Select

            End If


        Catch ex As System.Exception
            ' Passes the current method's name with the exception, so the report names this
            ' routine.
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            modErrorCodes.GeneralError(strProcName, ex)
        End Try

    End Sub

End Module
