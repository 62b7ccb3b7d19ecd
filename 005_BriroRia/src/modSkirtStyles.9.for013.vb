' modSkirtStyles routines of modSkirtStyles.9.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngine.CADFactory
Imports CADEngine.CADEntities
Imports CADEngine.CADEnums

Partial Module modSkirtStyles

	'*********************************************************
    'Elastic Skirt
    'The following subroutines draw the outline shape of the
    'skirt pieces.  Styles include: Elastic, Kick Pleat
	'********************************************************
    Friend Sub StraightElasticSkirtFront()
        ' Draws the front as a straight, rectangular elastic-casing piece whose top band is Casing
        ' deep. The module-wide scratch points dpP0 and dpP1 get both coordinates set again before
        ' each segment, because every drawing call reads their current values.
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Any garment type other than 3 or 8 calls neither dimension routine, so the waist and
            ' hip points keep whatever values they already held.
            Select Case giGarmentType
                Case 3 'Dress : Must use Dress Man Calcs
                    GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
                Case 8 'Skirt
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select
            ' This must follow the dimension call, because the hem points are built from FSideHip.
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' The casing depth is the band folded twice, plus seam allowance, plus 1/8 ease. For
            ' WaistbandWidth 1 and SeamAll 0.625 it is 2 + 0.625 + 0.125 = 2.75.
            Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125

            ' The casing top runs from FExtension across to the side hip X, at Casing above the
            ' waist level.
            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y + Casing
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing

            AddLineBP(dpP0, dpP1)

            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y + Casing

            ' Closures 0, 4 and 5 mark the centre front through the casing with DrawCF and
            ' continue it one more SeamAll upward. Every other closure gets a plain cut line.
            Select Case udtStyle.LClosure
                Case 0, 4, 5
                    DrawCF(dpP0, dpP1)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y + Casing
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                Case Else
                    AddLineBP(dpP0, dpP1)
            End Select

            ' The side edge of the casing sits at the hip X, so the casing is a rectangle as wide
            ' as the hip.
            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing

            AddLineBP(dpP0, dpP1)

            ' The waist level, from X = 0 to the side hip, is a marking: the fold between the body
            ' and the casing, not a cut edge.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y
            DrawMarkings(dpP0, dpP1)

            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y

            AddLineBP(dpP0, FSideHip)

            FilledRectangleMarking(FSideHip)

            ' Below the hip, a box pleat takes the whole side segment. A side placket only marks
            ' it, because FrontSideseamPlacket draws that opening further down.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            ' The side waist is moved straight above the hip, so the closure, placket and dart
            ' calls below start from the straightened side edge.
            FSideWaist.X = FSideHip.X

            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.LClosure = 15 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                FrontSideseamPlacket(FSideWaist, FSideHem)
            End If
            If udtMeas.SeatedFigure Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            ' Allowances are added only after every outline on layer 108 exists, so pleats and
            ' closures drawn above get them too.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    '**********************************************************************************
    'Elastic Straight
    '**********************************************************************************
    Friend Sub StraightElasticSkirtBack()
        ' The back mirrors the front on layer 112, with the casing rectangle running from
        ' CbWaistPt.X to the back side hip X.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case giGarmentType
            Case 3 'Dress : Must use Dress Man Calcs
                GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)
            Case 8 'Skirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125

        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing

        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing

        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing

        ' A cut-on train, or closure 4, leaves the centre back as a plain line. Other closures use
        ' DrawCB.
        If udtStyleText.TrainStyle = "Cut On" Then
            AddLineBP(dpP0, CbWaistPt)
        Else
            Select Case udtStyle.LClosure
                Case 4
                    AddLineBP(dpP0, CbWaistPt)
                Case Else
                    DrawCB(dpP0, CbWaistPt)
            End Select
        End If


        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y
        DrawMarkings(CbWaistPt, dpP1)

        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y

        AddLineBP(dpP0, BSideHip)

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        FilledRectangleMarking(BSideHip)
        SkirtBackHemShapes(CbHem, BSideHem)

        BSideWaist.X = BSideHip.X

        If udtStyle.LClosure = 15 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        If udtStyleText.LStyle = "Side Placket" Then
            BackSideseamPlacket(BSideWaist, BSideHem)
        End If
        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        ' The back kick pleat is drawn only with closure 4, whereas on the front FKickPleat alone
        ' decides.
        Select Case udtStyle.LClosure
            Case 4 'No Closure
                If udtStyle.BKickPleat Then DrawBackKickPleat(0)
        End Select


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The back layer is offset by the front side hip X, taken from the same dimension call.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

End Module
