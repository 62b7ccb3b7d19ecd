' modAccessories routines of modAccessories.vb that 013 also compiles (linked).
Option Explicit On

Partial Module modAccessories

    ''' <summary>
    ''' Draws the spa wrap pieces in turn: Front on layer 100, Back on 104, Strap on 101 and Belt on
    ''' 102. Every line goes through the shared points dpP0, dpP1 and dpP2, so each step sets all
    ''' the coordinates it uses before drawing.
    ''' </summary>
    Friend Sub SpaWrap()

        Dim BodyLength As Double

        ' The body is drafted 2 longer than the measured length. For example, Length 30 gives
        ' BodyLength 32, so the markings fall at 24 and 22.
        BodyLength = udtAccess.Length + 2

        ' Layer and colour stay in force until the next SetLayer. AddSeams and SeparatePieces pick
        ' a piece by its layer number, so each piece keeps to its own layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = BodyLength - 4
        Call DrawCF(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 + 4
        dpP0.Y = BodyLength - 4
        dpP1.X = udtAccess.Width / 2 + 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Width / 2 * 0.5 is a quarter of Width. With Width 20 and BodyLength 32, the arc runs
        ' from (5, 36) through (0.25, 32) to (0, 32).
        dpP0.X = udtAccess.Width / 2 * 0.5
        dpP0.Y = BodyLength + 4
        dpP1.X = 0.25
        dpP1.Y = BodyLength
        dpP2.X = 0
        dpP2.Y = BodyLength
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 2 * 0.5
        dpP0.Y = BodyLength + 4
        dpP1.X = udtAccess.Width / 2 * 0.5 + 2
        dpP1.Y = BodyLength + 4
        Call AddLineBP(dpP0, dpP1)

        ' The slanted edge joins the top of the extension to the end of the short line; for Width
        ' 20 and Length 30 it runs from (14, 28) to (7, 36).
        dpP0.X = udtAccess.Width / 2 + 4
        dpP0.Y = BodyLength - 4
        dpP1.X = udtAccess.Width / 2 * 0.5 + 2
        dpP1.Y = BodyLength + 4
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = BodyLength
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = BodyLength - BodyLength * 0.25
        dpP1.X = 0
        dpP1.Y = BodyLength - BodyLength * 0.25
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = BodyLength - (BodyLength * 0.25 + 2)
        dpP1.X = 0
        dpP1.Y = BodyLength - (BodyLength * 0.25 + 2)
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2 + 4
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = udtAccess.Length - 2
        gsPieceName = "Front"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.625
        Call DrawCopyrightText(dpP0, 100)

        ' Seam allowance is added only when SeamAll is positive. The Front and Back pass True as
        ' the last argument, the Strap and Belt False.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The centre back starts SeamAll below 0. gActiveCAD.Last fetches the line just drawn so
        ' SetMirrorLineXData can tag it, and if Last fails no tag is set.
        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -(udtAccess.Width / 2)
        dpP1.Y = BodyLength
        Call DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(EHandle)
        If bReturnVal Then
            Call SetMirrorLineXData(EHandle)
        End If

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = BodyLength
        dpP1.X = 0
        dpP1.Y = BodyLength
        Call DrawMarkings(dpP0, dpP1)

        ' Above BodyLength the centre back rises another 2.125 and is closed by a hemline seam;
        ' Length 30 puts that edge at 34.125.
        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = BodyLength
        dpP1.X = -(udtAccess.Width / 2)
        dpP1.Y = BodyLength + 2.125
        Call DrawCB(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = BodyLength + 2.125
        dpP1.X = 0
        dpP1.Y = BodyLength + 2.125
        Call DrawHemlineSeam(dpP0, dpP1)

        ' With a seam allowance, the band is carried out to x = SeamAll on the x = 0 side as
        ' hemline seam lines.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = udtSetting.SeamAll
            dpP0.Y = BodyLength
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = BodyLength + 2.125
            Call DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = BodyLength + 2.125
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = BodyLength + 2.125
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = BodyLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The back markings use the front's heights, so the two pieces match at these points.
        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = BodyLength - BodyLength * 0.25
        dpP1.X = 0
        dpP1.Y = BodyLength - BodyLength * 0.25
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = BodyLength - (BodyLength * 0.25 + 2)
        dpP1.X = 0
        dpP1.Y = BodyLength - (BodyLength * 0.25 + 2)
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2 - 2)
        dpP0.Y = BodyLength - 4
        gsPieceName = "Back"
        Call DrawAccessoryText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        dpP0.X = -(udtAccess.Width / 4)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The strap is a fixed 4 by 15 rectangle whatever the measurements.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 15
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 15
        dpP1.X = 4
        dpP1.Y = 15
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 4
        dpP0.Y = 15
        dpP1.X = 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 4
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 6
        gsPieceName = "Strap"
        Call DrawAccessoryText(dpP0, 101)
        If udtSetting.SeamAll > 0 Then Call AddSeams(101, colUCFront, False)

        ' Each SeparatePieces point scales with Width: -Width/4 for the back, Width for the strap
        ' and Width + 6 for the belt.
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        Call SeparatePieces(101, dpP0)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The belt is 3.75 wide and 1.5 times Width long; Width 20 gives 30.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Width * 1.5
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Width * 1.5
        dpP1.X = 3.75
        dpP1.Y = udtAccess.Width * 1.5
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 3.75
        dpP0.Y = udtAccess.Width * 1.5
        dpP1.X = 3.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 3.75
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 1.25
        dpP0.Y = 10
        gsPieceName = "Belt"
        Call DrawAccessoryText(dpP0, 102)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)

        dpP0.X = udtAccess.Width + 6
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)
    End Sub

    Friend Sub NeckPillow()

        Dim Rad As Double

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Dim Circum As Double = udtAccess.Circum
        ' 6.28318530717958 is 2π, so Rad is the radius for circumference Circum. Circum 18.85
        ' gives Rad about 3 and a lower half-circle of about 9.42, running from (-3, 0) through
        ' (0, -3) to (3, 0).
        Rad = Circum / 6.28318530717958
        dpP0.X = -Rad
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -Rad
        dpP2.X = Rad
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' LegLength takes the arc's length, and LocatePtArc finds the point half that length along
        ' the arc, stored in the shared P0; by symmetry this is the arc's lowest point.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)

        ' From each arc end a line rises to (±(Rad - Rad/3), Rad); Rad 3 puts those corners at x
        ' ±2, y 3.
        dpP0.X = -(Rad - (Rad / 3))
        dpP0.Y = Rad
        dpP1.X = -Rad
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = Rad
        dpP1.X = -(Rad - (Rad / 3))
        dpP1.Y = Rad
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = Rad
        dpP1.X = -(udtAccess.Width / 2)
        dpP1.Y = -udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = Rad - (Rad / 3)
        dpP0.Y = Rad
        dpP1.X = Rad
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = Rad - (Rad / 3)
        dpP0.Y = Rad
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = Rad
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = Rad
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(udtAccess.Width / 2)
        dpP0.Y = -udtAccess.Height
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = -udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        ' The label goes 2 below the arc's lowest point at -Rad.
        dpP0.X = 0
        dpP0.Y = -(Rad + 2)
        gsPieceName = "Neck Pillow"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.625
        Call DrawCopyrightText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

    End Sub
    Friend Sub RainHat()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' P0 and P1 span the base at y 0, P2 dips Depth below its middle, and P3 and P4 stand
        ' Width above it at a quarter and three quarters of Length. Length 20, Width 6 and Depth 5
        ' give P3 (5, 6), P4 (15, 6) and P2 (10, -5).
        P0.X = 0
        P0.Y = 0
        P1.X = udtAccess.Length
        P1.Y = 0.0#
        P2.X = P1.X / 2
        P2.Y = -udtAccess.Depth
        P3.X = udtAccess.Length * 0.25
        P3.Y = udtAccess.Width
        P4.X = udtAccess.Length * 0.75
        P4.Y = udtAccess.Width

        dpP0.X = P3.X
        dpP0.Y = P0.Y
        Call AddLineBP(P0, dpP0)
        ' Only the first base segment, from P0 to the point under P3, is fetched with Last and
        ' tagged do-not-copy.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetDoNotCopyXData(glEHandle0)


        Call AddLineBP(dpP0, P3)
        Call AddLineBP(P3, P4)

        dpP1.X = P4.X
        dpP1.Y = P1.Y
        Call AddLineBP(P4, dpP1)
        Call AddLineBP(dpP1, P1)

        ' The base marking spans from under P3 to under P4, which is (5, 0) to (15, 0) in the
        ' example.
        Call DrawMarkings(dpP0, dpP1)

        Call AddArcBP(P0, P2, P1)

        'do the marking
        dpP0.X = udtAccess.Length * 0.06
        ' The arc markings are inset by 6 percent of Length. Length 20 gives 1.2, so they run from
        ' (1.2, -1.2) through (10, -3.8) to (18.8, -1.2).
        dpP0.Y = -(udtAccess.Length * 0.06)

        dpP1.X = P2.X
        dpP1.Y = P2.Y + udtAccess.Length * 0.06
        dpP2.X = P1.X - udtAccess.Length * 0.06
        dpP2.Y = dpP0.Y
        Call DrawArcMarkings(dpP0, dpP1, dpP2)

        ' The label sits halfway between the base and the arc's lowest point, at (10, -2.5) in the
        ' example.
        dpP0.X = P1.X / 2
        dpP0.Y = P2.Y / 2

        gsPieceName = "Rain Hat"
        Call DrawAccessoryText(dpP0, 100)
        dpP0.Y = dpP0.Y - 0.625
        Call DrawCopyrightText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)


        ' gdFacingWidth, gdFacingLength and gsPieceName are set just before GeneralFacing draws
        ' the band; Length 20 sets the facing width to 10.
        gdFacingWidth = udtAccess.Length / 2
        gdFacingLength = 1
        gsPieceName = "Band Template"
        Call GeneralFacing(False, False)

        dpP0.X = 0
        dpP0.Y = 5
        Call SeparatePieces(129, dpP0)
    End Sub
End Module
