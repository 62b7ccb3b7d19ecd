' Drafts infant skirt pieces into the active CAD drawing on layer 108. The circle skirt is built
' from half-circle arcs centred at (Length, Length). The gathered skirt is a rectangle anchored at
' a centre-front waist point at the origin. Both read measurements and settings from shared
' globals, draw through helper routines, optionally add seam allowances, label the piece and then
' call SeparatePieces. The module-level points are scratch values that are overwritten step by
' step, so each drawing call has to use them before the next assignment.
Option Strict Off
Option Explicit On
Module modInfantSkirts

    ''' <summary>
    ''' Scratch points reused by every drawing step in this module; they carry no meaning between
    ''' calls.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    Dim CfWaistPt, SideWaist As modStructures.Point2d
    Dim FSideHem, CfHem As modStructures.Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Draws a circle skirt whose waist is a half circle of radius r and whose hem is a concentric
    ''' half circle of radius r plus Hem.
    ''' </summary>
    Friend Sub InfantCircleSkirt()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        GetExtensions(FExtension, BExtension)

        Dim r, Fullness As Double
        ' Length is an Integer, so a fractional finished length is rounded here, while Hem keeps
        ' the unrounded value and sets the skirt depth.
        Dim Length As Integer = udtSetting.SkirtFinLength
        Dim Hem As Double = udtSetting.SkirtFinLength

        Select Case udtStyleText.UStyle
            Case "Two Piece Dress"
                Fullness = udtMeas.ChestCir + udtSetting.ChestEase
            Case Else
                Fullness = (udtMeas.ChestCir + udtSetting.ChestEase) * udtSetting.SkirtGathers
        End Select

        ' The radius comes from the circumference, so the half-circle waist arc measures Fullness
        ' / 2. For example, a fullness of 20 gives r ≈ 3.183.
        r = Fullness / (2 * 3.14159265358979)

        ' Three points at the left, top and right of the circle define the waist arc, a half
        ' circle of radius r centred at (Length, Length).
        dpP0.X = Length - r
        dpP0.Y = Length
        dpP1.X = Length
        dpP1.Y = Length - r
        dpP2.X = Length + r
        dpP2.Y = Length
        AddArcBP(dpP0, dpP1, dpP2)

        ' Each closure case joins the waist and hem arcs at both ends. Case 1 draws the right edge
        ' with DrawCF and adds a box extended downward by FExtension. Other closure values draw no
        ' side edges.
        Select Case udtStyle.UClosure
            Case 0
                dpP0.X = Length - r
                dpP0.Y = Length
                dpP1.X = Length - r - Hem
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Length + r
                dpP0.Y = Length
                dpP1.X = Length + r + Hem
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
            Case 1
                dpP0.X = Length - r
                dpP0.Y = Length
                dpP1.X = Length - r - Hem
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Length + r
                dpP0.Y = Length
                dpP1.X = Length + r + Hem
                dpP1.Y = Length
                DrawCF(dpP0, dpP1)
                dpP0.X = Length + r
                dpP0.Y = Length + FExtension
                dpP1.X = Length + r + Hem
                dpP1.Y = Length + FExtension
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Length + r
                dpP0.Y = Length + FExtension
                dpP1.X = Length + r
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Length + r + Hem
                dpP0.Y = Length + FExtension
                dpP1.X = Length + r + Hem
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
            Case 3
                dpP0.X = Length - r
                dpP0.Y = Length
                dpP1.X = Length - r - Hem
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Length + r
                dpP0.Y = Length
                dpP1.X = Length + r + Hem
                dpP1.Y = Length
                modFunctionCalls.AddLineBP(dpP0, dpP1)
        End Select

        ' The hem arc uses the same centre, with the radius grown by Hem.
        dpP0.X = Length - r - Hem
        dpP0.Y = Length
        dpP1.X = Length
        dpP1.Y = Length - r - Hem
        dpP2.X = Length + r + Hem
        dpP2.Y = Length
        AddArcBP(dpP0, dpP1, dpP2)

        ' Seam allowances are added only when a positive seam width is set.
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)

        ' The label is placed a few units to the right of the circle centre and above it.
        dpP0.X = Length + 3
        dpP0.Y = Length - 7
        gsPieceName = "Front"
        DrawText(dpP0, 108)
        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(108, dpP0)

    End Sub


    ''' <summary>
    ''' Draws one rectangle used for both front and back. Its width is the gathered half
    ''' circumference plus the back extension, and its depth is the finished skirt length.
    ''' </summary>
    Friend Sub InfantGatheredSkirt()

        ' These locals shadow the module-level FExtension and BExtension.
        Dim Gathers, Waist, Length, WaistbandLine, FExtension, BExtension As Double

        GetExtensions(FExtension, BExtension)

        ' For closures 5 and 6, the front extension is replaced by the back extension.
        If udtStyle.UClosure = 6 Or udtStyle.UClosure = 5 Then FExtension = BExtension

        ' Only the "Skirt" style reserves height above the waist for a folded waistband: twice its
        ' width plus seam allowance plus 0.125.
        If udtStyleText.UStyle = "Skirt" Then
            WaistbandLine = udtSetting.WaistbandWidth * 2 + +udtSetting.SeamAll + 0.125
        Else
            WaistbandLine = 0
        End If

        Waist = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        ' Length is negative, so the hem lies below the waist at y = 0.
        Length = -udtSetting.SkirtFinLength
        ' For example, chest 18, ease 2 and gathers 1.5 give 1.5 × 10 = 15, so SideWaist.X becomes
        ' -(15 + BExtension).
        Gathers = udtSetting.SkirtGathers * ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)

        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        SideWaist.X = -((Gathers) + BExtension)
        SideWaist.Y = CfWaistPt.Y
        FSideHem.X = SideWaist.X
        FSideHem.Y = Length
        CfHem.X = 0
        CfHem.Y = Length

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' The centre-front line is drawn first so the last created entity can be fetched and
        ' tagged as the mirror line.
        DrawCF(CfWaistPt, CfHem)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

        If udtStyleText.UStyle = "Skirt" Then
            DrawMarkings(CfWaistPt, SideWaist)
        Else : modFunctionCalls.AddLineBP(CfWaistPt, SideWaist)
        End If

        ' Closures 1 and 6 add a back line set FExtension in from the side edge.
        If udtStyle.UClosure = 6 Or udtStyle.UClosure = 1 Then
            dpP0.X = SideWaist.X + FExtension
            dpP0.Y = SideWaist.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y
            DrawCB(dpP0, dpP1)
        End If

        modFunctionCalls.AddLineBP(SideWaist, FSideHem)
        DrawHemline(CfHem, FSideHem)
        ' One piece serves both front and back, so only the front hemline length is recorded and
        ' the back one is zeroed.
        gdFHemline = LINELENGTH(CfHem, FSideHem)
        gdBHemline = 0

        ' Marks the waistband: a marking up the centre front, a fold marking at half height, then
        ' the top edge and the side edge of the band.
        If udtStyleText.UStyle = "Skirt" Then
            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y + WaistbandLine
            modMarkings.DrawMarkings(CfWaistPt, dpP1)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + (WaistbandLine / 2)
            dpP1.X = SideWaist.X
            dpP1.Y = SideWaist.Y + (WaistbandLine / 2)
            modMarkings.DrawMarkings(dpP0, dpP1)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + WaistbandLine
            dpP1.X = SideWaist.X
            dpP1.Y = CfWaistPt.Y + WaistbandLine
            modFunctionCalls.AddLineBP(dpP0, dpP1)
            dpP0.X = SideWaist.X
            dpP0.Y = CfWaistPt.Y + WaistbandLine
            modFunctionCalls.AddLineBP(dpP0, SideWaist)
        End If

        ' Draws the allowance outline. The side is offset outward by SeamAll down to the hem
        ' allowance depth, a line runs back to the centre front, and the centre front is extended
        ' above the waistband by SeamAll and below the hem by HemWidth.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = SideWaist.X - udtSetting.SeamAll
            dpP0.Y = SideWaist.Y
            dpP1.X = SideWaist.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = SideWaist.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + WaistbandLine
            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y + WaistbandLine + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(CfHem, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
        ' The label sits just left of and below the centre-front waist. The "Skirt" style uses the
        ' style text routine.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front and Back"
        If udtStyleText.UStyle = "Skirt" Then
            modText.DrawStyleText(dpP0, 108)
        Else : modText.DrawText(dpP0, 108)
        End If

        dpP0.X = 0
        dpP0.Y = -5
        SeparatePieces(108, dpP0)

    End Sub

End Module
