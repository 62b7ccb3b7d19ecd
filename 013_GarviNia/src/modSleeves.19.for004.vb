' modSleeves routines of modSleeves.19.vb that 004 also compile (linked).

Partial Module modSleeves

    Friend Sub DrawFlaredSleeveSeam()
        Dim dExtent As Double

        dExtent = 10

        ' Elbow heights are reset from SleeveElbowDepth, overwriting the module elbow points for
        ' any later routine.
        BElbowPt.Y = BUArmPt.Y - udtSetting.SleeveElbowDepth
        FElbowPt.Y = FUarmPt.Y - udtSetting.SleeveElbowDepth

        ' The 0.25 gap between P0 and P1 lets the arc to P2 round the turn from the straight upper
        ' seam into the flared lower seam.
        Call Locate(FElbowPt, FUarmPt, 4, P0)
        Call Locate(FElbowPt, FUarmPt, 3.75, P1)

        Call AddLineBP(FUarmPt, P0)

        Call Locate(BElbowPt, BUArmPt, 4, P4)
        Call Locate(BElbowPt, BUArmPt, 3.75, P5)
        Call AddLineBP(BUArmPt, P4)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = 0
        ' SlvLength here is the module field, not the parameter of DrawSleeveUnderarmSeam, whose
        ' parameter of the same name hides the field there; the flare angle depends on whatever
        ' the field holds.
        dpP1.Y = SlvLength

        dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
        dpP1.X = FElbowPt.X
        dpP1.Y = 0
        LegLength = LINELENGTH(FElbowPt, dpP1)
        ' dpP1 lies straight below the elbow at Y = 0, so the wrist ends at the elbow's height
        ' above Y = 0, turned out by dAngle; the back uses -dAngle so both sides flare alike.
        Call LinePt(FElbowPt, dpP1, LegLength, dAngle, FWristPt)

        'add pivot line for flare
        Call Locate(FElbowPt, FWristPt, 4, P2)
        Call AddArcBP(P0, P1, P2)
        Call AddLineBP(P2, FWristPt)

        dpP1.X = BElbowPt.X
        dpP1.Y = 0
        LegLength = LINELENGTH(BElbowPt, dpP1)
        Call LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)

        'add pivot line for flare
        Call Locate(BElbowPt, BWristPt, 4, P6)
        Call AddArcBP(P4, P5, P6)
        Call AddLineBP(P6, BWristPt)


        Select Case udtStyleText.SleeveTreatment
            ' This branch does not set gdFinWrist, so it keeps any earlier value.
            Case "Angel"
                'add circular inlay

                'PARAMETERS:
                '1. a 2 inch hole cut into the hem width, it is centered on the side seam
                '2. the notched edges of the inlay piece are cut and then a 30% notched
                '       measurement is added to the created length of the arc used to create the inlay.
                '3. anchor points for the arcs are staged in a side by side box format.

                'let's do the math once
                Call Locate(BWristPt, P6, -dExtent, P0)
                Call Locate(FWristPt, P2, -dExtent, P1)

                'locate arc points
                LegLength = LINELENGTH(BWristPt, FWristPt)
                ' P2 and P3 split the wrist line into thirds; the inlay arc between them is raised
                ' 1 at the centre.
                Call Locate(BWristPt, FWristPt, LegLength / 3, P2)
                Call Locate(FWristPt, BWristPt, LegLength / 3, P3)

                'USE PTS FOR ARC IF THEY HAVE AN ARC, LIKE ANGEL
                Call AddLineBP(BWristPt, P0)
                Call AddLineBP(P0, P2)

                Call AddLineBP(FWristPt, P1)
                Call AddLineBP(P3, P1)

                Call LocateMid(BWristPt, FWristPt, dpP0)
                dpP0.Y = dpP0.Y + 1

                Call AddArcBP(P2, dpP0, P3)


            Case Else

                dpP1.X = 0
                ' The hem arc passes through the fixed point (0, -0.25), so it relies on the
                ' sleeve centre being at X = 0; gdFinWrist is the arc length.
                dpP1.Y = -0.25
                Call AddArcBP(FWristPt, dpP1, BWristPt)
                gdFinWrist = LENGTHOFARC(FWristPt, dpP1, BWristPt)


        End Select


    End Sub

End Module
