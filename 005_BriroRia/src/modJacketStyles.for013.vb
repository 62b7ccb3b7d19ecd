' modJacketStyles routines of modJacketStyles.vb that 013 also compile (linked).
Imports System
Imports CADEngineCameo.NET
Imports PLUSManaged

Partial Module modJacketStyles

    Friend Sub PonchoFront()
        Dim Poncholen As Double
        Dim HemDepth As Double
        Dim WaistExt As Double

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetHip(FHip, BHip)

            ' FinLength is negated so the hem sits below the origin at a negative y. HemDepth is
            ' therefore negative too: FinLength 30 gives -30 and a HemDepth of -3.
            FrontFinLength = -udtSetting.FinLength

            ' Poncholen is the sleeve length plus 6, so 24 gives 30. It sets how far the shoulder
            ' line is carried past the shoulder point.
            Poncholen = udtSetting.SleeveLength + 6

            HemDepth = FrontFinLength * 0.1
            HemAllowance = udtSetting.HemWidth

            Dim FrontExt, BackExt As Double

            FrontExt = 0
            BackExt = 0
            GetExtensions(FrontExt, BackExt)

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            AddLineBP(gdpFNeckPt, gdpFShldPt)

            ' gdFShLth must be measured here, before the Locate below. The back half reuses it to
            ' give the back shoulder the front's length.
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            ' Locate is given Poncholen plus the shoulder length (e.g. 30 + 5 = 35) along the
            ' neck-to-shoulder direction. The resulting P0 ends the shoulder line, starts the
            ' lower arc and fixes the height of the back's P1.
            Locate(gdpFNeckPt, gdpFShldPt, Poncholen + gdFShLth, P0)

            AddLineBP(gdpFShldPt, P0)

            dpP0.X = 0
            dpP0.Y = FrontFinLength

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            DrawHemline(dpP0, dpP1)

            dpP0.X = -FHip
            dpP0.Y = FrontFinLength * 0.5
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            AddLineBP(dpP0, FSideHem)

            FilledRectangleMarking(dpP0)

            dpP0.X = -FHip
            dpP0.Y = FrontFinLength * 0.5
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength * 0.5 + 0.25
            ' The hem end shared by both arcs lies at three quarters of P0.X + FHip, at height
            ' HemDepth. P0.X -20 with FHip 10 gives x -7.5. Its absolute value becomes WaistExt
            ' for the back.
            dpP2.X = (P0.X + FHip) * 0.75
            dpP2.Y = HemDepth

            AddArcBP(dpP0, dpP1, dpP2)

            FilledCircleMarking(dpP2)


            dpP2.X = (P0.X + FHip) * 0.75
            dpP2.Y = HemDepth

            dpP1.X = P0.X + 0.25
            dpP1.Y = P0.Y - 0.5

            AddArcBP(P0, dpP1, dpP2)

            ' WaistExt must be set before the back half uses it at -(gdBodyWidth - WaistExt).
            WaistExt = Math.Abs(dpP2.X)

            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = -2
            dpP1.Y = 0

            DrawMarkings(dpP0, dpP1)

            ' Only neckline style 29 draws the edge from (FrontExt, 0) to the hem. It also adds
            ' two marking lines forming a SeamAll-by-HemWidth corner at the hem on x 0.
            If udtStyle.FNeckline = 29 Then
                dpP0.X = FrontExt
                dpP0.Y = 0

                dpP1.X = 0
                dpP1.Y = FrontFinLength

                AddLineBP(dpP0, dpP1)

                dpP0.X = udtSetting.SeamAll
                dpP0.Y = FrontFinLength

                dpP1.X = udtSetting.SeamAll
                dpP1.Y = FrontFinLength - udtSetting.HemWidth

                DrawMarkings(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.HemWidth

                dpP1.X = udtSetting.SeamAll
                dpP1.Y = FrontFinLength - udtSetting.HemWidth

                DrawMarkings(dpP0, dpP1)
            End If

            If udtSetting.SeamAll > 0 Then
                DrawStraightFrontHemline(FSideHem)

                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth

            gsPieceName = "Poncho Front"

            DrawStyleText(dpP0, 100)

            'back

            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            ' The back shoulder point is overwritten so that the back shoulder, on its own
            ' direction, has the front's length gdFShLth.
            Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

            AddLineBP(gdpBNeckPt, gdpBShldPt)

            Locate(gdpBNeckPt, gdpBShldPt, Poncholen + gdFShLth, P1)

            ' P1 first lies on the back shoulder direction, then its y is forced to the front's
            ' P0.Y. The second Locate re-aims from the back neck toward that levelled point at the
            ' same distance, so the back shoulder line is as long as the front's.
            P1.Y = P0.Y

            Locate(gdpBNeckPt, P1, Poncholen + gdFShLth, P1)

            AddLineBP(gdpBShldPt, P1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = FrontFinLength

            BSideHem.X = -(gdBodyWidth - BHip)

            BSideHem.Y = FrontFinLength

            DrawHemline(dpP0, BSideHem)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = FrontFinLength * 0.5
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = FrontFinLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = FrontFinLength * 0.5
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = FrontFinLength * 0.5 + 0.25
            ' The back arc ends at the same offset, WaistExt, but measured from -gdBodyWidth
            ' instead of from x 0, mirroring the front.
            dpP2.X = -(gdBodyWidth - WaistExt)
            dpP2.Y = HemDepth

            AddArcBP(dpP0, dpP1, dpP2)
            FilledRectangleMarking(dpP0)
            FilledCircleMarking(dpP2)

            dpP2.X = -(gdBodyWidth - WaistExt)
            dpP2.Y = HemDepth

            dpP1.X = P1.X - 0.25
            dpP1.Y = P1.Y - 0.5

            AddArcBP(P1, dpP1, dpP2)

            If udtSetting.SeamAll > 0 Then
                DrawStraightBackHemline(BSideHem)

                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth

            gsPieceName = "Poncho Back"
            DrawText(dpP0, 104)

            ' Only layer 104 is separated here, with the point (-50, 0). The front layer 100 is
            ' not passed to SeparatePieces in this method.
            dpP0.X = -50
            dpP0.Y = 0

            SeparatePieces(104, dpP0)

        Catch ex As Exception
            ' Any exception from either half ends the method and is reported under this method's
            ' name, so a failure in the front also skips the back.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
