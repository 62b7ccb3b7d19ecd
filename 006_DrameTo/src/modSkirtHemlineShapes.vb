''' <summary>
''' Places the front and back hem points of a skirt-type piece from the style name and settings,
''' then hands the hem edge between them to AddArcBP or AddLineBP. Each Calc routine refreshes the
''' module fin lengths through GetSkirtFinLength before using them. The shape routines use hem
''' points already set by the matching Calc routine and share the scratch points dpP0 and dpP1.
''' </summary>
Module modSkirtHemlineShapes


    ''' <summary>
    ''' Scratch start and offset points, overwritten on every shape call.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    ''' <summary>
    ''' Refilled by GetSkirtFinLength on each Calc call with either zero or the negated FinLength
    ''' setting.
    ''' </summary>
    Private BackFinLength As Double
    Private FrontFinLength As Double

    Friend Sub CalcFrontSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength)

        Select Case udtStyleText.UStyle
            Case Is = "Skirt", "Dress", "Knit Skirt"

                CfHem.X = 0
                CfHem.Y = -udtSetting.CfExtension

                FSideHem.X = FSideHip.X
                FSideHem.Y = 0

            ' Other styles drop the hem by the fin length: with FinLength 2 and CfExtension 0.5,
            ' CfHem.Y is -2.5 and FSideHem.Y is -2.
            Case Else


                CfHem.X = 0
                CfHem.Y = FrontFinLength - udtSetting.CfExtension

                FSideHem.X = FSideHip.X
                FSideHem.Y = FrontFinLength

        End Select

    End Sub



    Friend Sub CalcBackSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength)

        Select Case udtStyleText.UStyle
            Case Is = "Skirt", "Dress", "Knit Skirt"
                CbHem.X = -gdBodyWidth
                CbHem.Y = -udtSetting.CbExtension

                BSideHem.X = BSideHip.X
                BSideHem.Y = 0
            Case Else
                CbHem.X = -gdBodyWidth
                CbHem.Y = BackFinLength - udtSetting.CbExtension

                BSideHem.X = BSideHip.X
                BSideHem.Y = BackFinLength
        End Select


    End Sub


    ''' <summary>
    ''' Dress, Leotard and Bodysuit get zero; every other style gets the negated FinLength.
    ''' </summary>
    Friend Sub GetSkirtFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)

        Select Case udtStyleText.UStyle
            Case Is = "Dress"
                FrontFinLength = 0
                BackFinLength = 0
                Exit Sub
            Case Is = "Leotard", "Bodysuit"
                FrontFinLength = 0
                BackFinLength = 0
                Exit Sub
        End Select

        FrontFinLength = -udtSetting.FinLength
        BackFinLength = -udtSetting.FinLength

    End Sub


    Friend Sub GetDressWaistLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)


        FrontFinLength = 0
        BackFinLength = 0

    End Sub

    Friend Sub SkirtFrontHemShapes(ByRef CfHem As Point2d, ByRef FSideHem As Point2d)

        Const ARCDEPTH As Double = 0.25

        Dim Extension As Double = -udtSetting.DartPtHorz


        dpP0.X = 0
        dpP0.Y = CfHem.Y

        ' With a centre extension, AddArcBP gets an extra point 0.25 to one side of centre front,
        ' the side chosen by giFBodySide; otherwise AddLineBP gets the start and the side hem.
        If udtSetting.CfExtension > 0 Then

            If giFBodySide = 1 Then
                dpP1.X = ARCDEPTH
                dpP1.Y = CfHem.Y
            Else
                dpP1.X = -ARCDEPTH
                dpP1.Y = CfHem.Y
            End If

            Call AddArcBP(dpP0, dpP1, FSideHem)
        Else
            Call AddLineBP(dpP0, FSideHem)
        End If

    End Sub


    Friend Sub SkirtBackHemShapes(ByRef CbHem As Point2d, ByRef BSideHem As Point2d)

        Const ARCDEPTH As Double = 0.25

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbHem.Y

        If udtSetting.CbExtension > 0 Then


            ' CbHem.X is -gdBodyWidth when set by CalcBackSkirtHemline, so this point sits 0.25
            ' toward X zero from centre back.
            dpP1.X = CbHem.X + ARCDEPTH
            dpP1.Y = CbHem.Y

            Call AddArcBP(dpP0, dpP1, BSideHem)
        Else
            Call AddLineBP(CbHem, BSideHem)
        End If

    End Sub







End Module
