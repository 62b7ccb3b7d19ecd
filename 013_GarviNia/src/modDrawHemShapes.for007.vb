' modDrawHemShapes routines of modDrawHemShapes.vb that 007 also compile (linked).

Partial Module modDrawHemShapes

    ''' <summary>
    ''' Shirt-tail front for the left side: a straight CF part, then two arcs rising to the side
    ''' seam. FHip is ByVal, so the fitted-style change below stays inside this call.
    ''' </summary>
    Friend Sub SheathShirtTailHemShapeFront(ByRef FSideWaist As Point2d, ByVal FHip As Double)
        Dim FrontSideSeamShift As Double
        Dim RAngle As Double

        ' Overwrites the module-level front fin depth.
        FrontFinLength = -udtSetting.FinLength

        FrontSideSeamShift = 0.5

        ' Fitted styles put no extra shift at the side seam; other styles move it 0.5 out.
        If udtStyle.WaistFit = 2 Then
            'for fitted styles this will be x above side seamshift
            FrontSideSeamShift = 0.0
        End If


        If udtStyle.WaistFit = 2 Then
            ' Fitted styles take the hip width from the side waist.
            FHip = Math.Abs(FSideWaist.X)
        End If

        'draws the CF extension lines
        dpP0.X = 0
        ' Example: FHip 9, FinLength 24, CfExtension 1 and shift 0.5 give a line from (0, -25) to
        ' (-3, -25). The arcs then run to (-6.03, -22.5) and (-9.5, -21).
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -(FHip / 3)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        AddLineBP(dpP0, dpP1)

        'extends the rest of the front as a curve
        dpP0.X = -(FHip / 3)
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -((FHip / 3) + 0.25)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        ' The arcs rise 1.5 and then 3 above the fin depth. Their height does not include the CF
        ' extension.
        dpP2.X = -(FHip * 0.67)
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(FHip * 0.67)
        dpP0.Y = FrontFinLength + 1.5
        dpP1.X = -(FHip * 0.75)
        dpP1.Y = FrontFinLength + 2
        dpP2.X = -(FHip + FrontSideSeamShift)
        dpP2.Y = FrontFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)


        'markings for Curved, Rounded and Fishtail Kick

        dpP1.X = -(FHip + FrontSideSeamShift)
        dpP1.Y = FrontFinLength + 3
        ' The side seam runs from the side waist to the top of the curve.
        AddLineBP(FSideWaist, dpP1) 'connects to the sideseam line

    End Sub

    ''' <summary>
    ''' Shirt-tail back, working from the centre back at X = -gdBodyWidth toward +X. BHip is ByRef
    ''' but is not changed, and fitted styles keep it as passed.
    ''' </summary>
    Friend Sub SheathShirtTailHemShapeBack(ByRef BSideWaist As Point2d, ByRef BHip As Double)

        Dim BackSideSeamShift As Double
        Dim RAngle As Double

        ' The back fin depth includes the CB extension.
        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)

        BackSideSeamShift = 0.5
        If udtStyle.WaistFit = 2 Then
            'for fitted styles this will be x above side seamshift
            BackSideSeamShift = 0.0
        End If

        'draws the CB extension lines

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        ' Example: gdBodyWidth 20 and BHip 9 put the straight part from -20 to -17. The arcs then
        ' run to -13.97 and to the side at -10.5 with a 0.5 shift.
        dpP1.X = -(gdBodyWidth - (BHip / 3))
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)

        'draws the rest of the back as an curve
        dpP0.X = -(gdBodyWidth - (BHip / 3))
        dpP0.Y = BackFinLength - udtSetting.CfExtension
        dpP1.X = -(gdBodyWidth - (BHip / 3) - 0.25)
        dpP1.Y = BackFinLength - udtSetting.CfExtension
        dpP2.X = -(gdBodyWidth - (BHip * 0.67))
        dpP2.Y = BackFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth - (BHip * 0.67))
        dpP0.Y = BackFinLength + 1.5
        dpP1.X = -(gdBodyWidth - (BHip * 0.75))
        dpP1.Y = BackFinLength + 2
        dpP2.X = -(gdBodyWidth - (BHip + BackSideSeamShift))
        dpP2.Y = BackFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = -(gdBodyWidth - (BHip + BackSideSeamShift))
        dpP1.Y = BackFinLength + 3
        AddLineBP(BSideWaist, dpP1) ' seamshift above the sideseam line

    End Sub

    ''' <summary>
    ''' Right-hand shirt-tail front: the same curve as SheathShirtTailHemShapeFront, mirrored to +X.
    ''' Here FHip stays as passed for fitted styles.
    ''' </summary>
    Friend Sub SheathShirtTailRightHemShapeFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)

        Dim FrontSideSeamShift As Double
        Dim RAngle As Double

        FrontFinLength = -udtSetting.FinLength

        FrontSideSeamShift = 0.5
        If udtStyle.WaistFit = 2 Then
            'for fitted styles this will be x above side seamshift
            FrontSideSeamShift = 0.0
        End If

        'draws the CF extension lines
        dpP0.X = 0
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        ' Example: FHip 9 gives points at X 3, 6.03 and 9.5 with a 0.5 shift.
        dpP1.X = FHip / 3
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        AddLineBP(dpP0, dpP1)

        'extends the rest of the front as a curve
        dpP0.X = FHip / 3
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = (FHip / 3) + 0.25
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        dpP2.X = FHip * 0.67
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = FHip * 0.67
        dpP0.Y = FrontFinLength + 1.5
        dpP1.X = FHip * 0.75
        dpP1.Y = FrontFinLength + 2
        dpP2.X = FHip + FrontSideSeamShift
        dpP2.Y = FrontFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)


        'markings for Curved, Rounded and Fishtail Kick

        dpP1.X = FHip + FrontSideSeamShift
        dpP1.Y = FrontFinLength + 3
        AddLineBP(FSideWaist, dpP1)  'connects to the sideseam line

    End Sub

    ''' <summary>
    ''' Right-hand shirt-tail back, running from -gdBodyWidth further toward -X.
    ''' </summary>
    Friend Sub SheathShirtTailRightHemShapeBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)

        Dim BackSideSeamShift As Double
        Dim RAngle As Double

        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)

        BackSideSeamShift = 0.5
        If udtStyle.WaistFit = 2 Then
            'for fitted styles this will be x above side seamshift
            BackSideSeamShift = 0.0
        End If

        'draws the CB extension lines

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        ' Example: gdBodyWidth 20 and BHip 9 give X -23, then -26.03 and -29.5.
        dpP1.X = -(gdBodyWidth + (BHip / 3))
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)

        'draws the rest of the back as an curve
        dpP0.X = -(gdBodyWidth + (BHip / 3))
        dpP0.Y = BackFinLength - udtSetting.CfExtension
        dpP1.X = -(gdBodyWidth + (BHip / 3) + 0.25)
        dpP1.Y = BackFinLength - udtSetting.CfExtension
        dpP2.X = -(gdBodyWidth + (BHip * 0.67))
        dpP2.Y = BackFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(gdBodyWidth + (BHip * 0.67))
        dpP0.Y = BackFinLength + 1.5
        dpP1.X = -(gdBodyWidth + (BHip * 0.75))
        dpP1.Y = BackFinLength + 2
        dpP2.X = -(gdBodyWidth + (BHip + BackSideSeamShift))
        dpP2.Y = BackFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = -(gdBodyWidth + (BHip + BackSideSeamShift))
        dpP1.Y = BackFinLength + 3
        AddLineBP(BSideWaist, dpP1) ' seamshift above the sideseam line

    End Sub

End Module
