' Drafts historic skirt, petticoat, bustle, hoop and farthingale pattern pieces into the active
' CAD drawing from the udtMeas, udtSetting and udtStyle records. Each Sub computes Point2d
' positions, usually with center front at X = 0 and center back toward -gdBodyWidth. It then draws
' lines, arcs, markings and labels on its chosen layer, adds seam allowances when SeamAll is
' positive, and moves the piece with SeparatePieces. The module fields are scratch state shared by
' every routine, and some results pass from one routine to the next: dAngle, gdFSideseamLength and
' gdFHemline from a late-nineteenth front draft feed the matching back draft, so the front must
' run first.
Imports System.Reflection
Imports CADEngineCameo.NET
Imports DXFEngine
Imports DXFEngine.Blocks
Imports DXFEngine.Entities

Module modHistoricSkirtStyles

    ''' <summary>
    ''' Points and lengths available to every routine in the module. Each draft overwrites the ones
    ''' it uses, so a value carries from one Sub to the next only where the later Sub reads it
    ''' without setting it first, as with dAngle.
    ''' </summary>
    Private MidDart1 As Point2d
    Private FWaistLen As Double
    Private BWaistLen As Double
    Private SideFrontHem As Point2d
    Private SideBackHem As Point2d
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    ''' <summary>
    ''' Dart width for HistoricDartedFrillBustle. It is computed twice there: first from the
    ''' hip-waist difference, to offset the center-back waist, then from the measured waist span.
    ''' </summary>
    Private dDartWidth As Double
    Private CfHem As Point2d
    Private CbHem As Point2d
    ''' <summary>
    ''' Throwaway points reassigned before nearly every helper call; never rely on a value left here
    ''' by an earlier step or routine.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' Filled from FDartPosition and BDartPosition by HistoricGetSkirtDimensions.
    ''' </summary>
    Private FCwd As Double
    Private BCwd As Double

    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double

    ''' <summary>
    ''' Set to SkirtFinLength by HistoricGetSkirtDimensions and used as the Y of both side waist
    ''' points before any side-seam drop moves them.
    ''' </summary>
    Private Sideseam As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    ''' <summary>
    ''' Flare or dart rotation angle from INCHtoRAD or CalcAngle. HistoricNineteenLateSkirtBack and
    ''' HistoricNineteenLateSkirtBack2 read it without setting it, so they use the value left by the
    ''' last routine that set it, such as HistoricNineteenLateSkirtFront.
    ''' </summary>
    Private dAngle As Double
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BDart As Double
    Private FDart As Double
    Private FSideWaist As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    Private RDart2 As Point2d
    Private LDart2 As Point2d
    Private DartPt2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d
    Private P6 As Point2d
    Private P7 As Point2d
    Private P8 As Point2d
    Private P0a As Point2d
    Private P1a As Point2d
    Private P2a As Point2d
    Private P0b As Point2d
    Private P1b As Point2d
    Private P2b As Point2d
    Private P0c As Point2d
    Private P1c As Point2d
    Private P2c As Point2d
    Private P0d As Point2d
    Private P1d As Point2d
    Private P2d As Point2d
    ''' <summary>
    ''' Closure extension widths filled by GetExtensions. Some routines declare a local FExtension,
    ''' and in those routines only BExtension is written back to this field.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Reused for whatever distance the current step measures; each routine reassigns it before
    ''' reading it.
    ''' </summary>
    Private LegLength As Double


    ''' <summary>
    ''' Draws the center-front edge of a front piece according to udtStyle.UClosure and resets both
    ''' hemline extensions. The ByRef parameters hide the module fields of the same name, so the
    ''' points used are the ones passed in; the caller in this module passes the module's own
    ''' CfWaistPt and CfHem. Closure 3 is a plain line, closure 0 a center-front line with allowance
    ''' extensions, closure 1 a button extension, and any other value draws nothing.
    ''' </summary>
    Sub HistoricSkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)

        GetExtensions(FExtension, BExtension)
        ' HistoricDartedPetticoatFront calls this routine and then adds gdFHemlineExt into
        ' gdFHemline. The back draft adds gdBHemlineExt the same way without clearing it itself.
        ' Zeroing both here keeps an extension left by an earlier piece out of those totals.
        gdFHemlineExt = 0
        gdBHemlineExt = 0
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Select Case udtStyle.UClosure
            Case 0
                Call DrawCF(CfWaistPt, CfHem)
                ' With a seam allowance, the center front is continued SeamAll above the waist and
                ' SeamAll below the hem, so the line reaches the allowance edges at both ends.
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    Call DrawCF(CfWaistPt, dpP1)
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    Call DrawHemlineSeam(CfHem, dpP1)
                End If
            Case 3
                Call AddLineBP(CfWaistPt, CfHem)
            Case 1
                ' Extension for a buttoned front: half the button width plus 0.5. For ButtonWidth
                ' 1 this is 1, so the fold line is marked at X = 1 and the outer edge is drawn at
                ' X = 3.
                FExtension = (udtSetting.ButtonWidth / 2) + 0.5
                Call DrawCF(CfWaistPt, CfHem)
                dpP0.X = 0
                dpP0.Y = CfHem.Y / 2
                Call DrawCFText(dpP0)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y / 2
                Call DrawFoldlineText(dpP0)
                ' The waist and hem are carried out to three extension widths, so the part beyond
                ' the fold line is twice as wide as the part between center front and the fold;
                ' the last segment closes the outer edge.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = (FExtension * 3)
                dpP1.Y = CfWaistPt.Y
                Call AddLineBP(dpP0, dpP1)
                dpP1.X = (FExtension * 3)
                dpP1.Y = CfHem.Y
                Call AddLineBP(CfHem, dpP1)
                dpP0.X = (FExtension * 3)
                dpP0.Y = CfHem.Y
                dpP1.X = (FExtension * 3)
                dpP1.Y = CfWaistPt.Y
                Call AddLineBP(dpP0, dpP1)
        End Select
        ' Leaves the front layer and colour active for whatever the caller draws next.
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub


    ''' <summary>
    ''' Draws the center-back edge according to udtStyle.BClosure. Closure 0 draws center back with
    ''' SeamAll extensions at the hem and waist, and closures 1 and 16 draw a plain line. Closures 3
    ''' and 20 add an extension BExtension to the left of center back, and closure 3 also labels
    ''' center back and the fold line. Closure 2 and unlisted values add no center-back line.
    ''' </summary>
    Sub HistoricSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        Select Case udtStyleText.UStyle
            ' For these style names, the center back lands on the front layer and colour, so it
            ' belongs to the same piece as the front drawn there.
            Case "17th Mantua", "17th Mid Gown", "19th Mid Gown 1", "19th Mid Gown 2", "DirndlPetticoat", "18th Late Gown"
                gActiveCAD.SetLayer(-1, lFL)
                gActiveCAD.SetColor(-1, colLFront)
            Case Else
                gActiveCAD.SetLayer(-1, lBL)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        ' Refreshes BExtension, which closures 3 and 20 use as the distance from center back to
        ' the extension edge. With BExtension 1.5 and CbWaistPt.X = -30, the edge line runs at X =
        ' -31.5.
        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.BClosure
            Case 0
                Call DrawCB(CbWaistPt, CbHem)
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbHem.Y - udtSetting.SeamAll
                Call DrawHemlineSeam(CbHem, dpP1)
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                Call DrawHemlineSeam(CbWaistPt, dpP1)
            Case 1, 16
                Call AddLineBP(CbWaistPt, CbHem)
            Case 3
                Call DrawCB(CbWaistPt, CbHem)
                dpP0.X = CbHem.X
                ' Labels sit halfway up the waist height: the center-back text at CbHem.X and the
                ' fold-line text BExtension further left.
                dpP0.Y = CbWaistPt.Y / 2
                Call DrawCBText(dpP0)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y / 2
                Call DrawFoldlineText(dpP0)
                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = CbWaistPt.Y
                Call AddLineBP(CbWaistPt, dpP1)
                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = CbHem.Y
                Call AddLineBP(CbHem, dpP1)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = CbHem.Y
                Call AddLineBP(dpP0, dpP1)
            Case 20
                Call DrawCB(CbWaistPt, CbHem)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = CbHem.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                Call AddLineBP(dpP0, CbWaistPt)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbHem.Y
                Call AddLineBP(dpP0, CbHem)
            Case 2
        End Select

    End Sub


    ''' <summary>
    ''' Drafts a straight gathered rectangle with center front at X = 0, center back at
    ''' -GatherWidth, the waist at SkirtFinLength and the hem on Y = 0. It records a quarter of the
    ''' eased waist as both waist lengths and the hem length as gdRuffleLength. For some styles it
    ''' adds a flounce cut line and a style-specific label and placement.
    ''' </summary>
    Sub HistoricStraightGatheredSkirt()

        Dim GatherWidth As Double

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        ' Half the raw waist times the gather ratio, since the piece covers one half of the body.
        ' With SkirtGathers 2 and WaistCir 28, the rectangle is 28 wide.
        GatherWidth = (udtSetting.SkirtGathers * udtMeas.WaistCir) / 2
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.SkirtFinLength
        CbWaistPt.X = -GatherWidth
        CbWaistPt.Y = CfWaistPt.Y
        CfHem.X = 0
        CfHem.Y = 0
        CbHem.X = -GatherWidth
        CbHem.Y = 0
        Call DrawCF(CfWaistPt, CfHem)
        If udtSetting.SeamAll > 0 Then
            dpP1.X = 0
            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
            Call DrawCF(CfWaistPt, dpP1)
            dpP1.X = CfHem.X
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            Call DrawHemlineSeam(CfHem, dpP1)
        End If
        ' Center back is a plain line here; closure settings are not applied to this piece.
        Call AddLineBP(CbWaistPt, CbHem)
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        ' Both waist lengths are the finished quarter of the eased waist, independent of the
        ' gathered width. With WaistCir 28 and WaistEase 2, both are 7.5 while the rectangle is 28
        ' wide.
        gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        Call AddLineBP(CfWaistPt, CbWaistPt)
        ' Hip notch on the center-back edge: dpP0 receives the point HipDepth along the line from
        ' the waist toward the hem.
        Call Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        Call RectangleMarking(dpP0)
        Call AddLineBP(CfHem, CbHem)
        ' The hem runs straight from center front to center back, so gdRuffleLength equals
        ' GatherWidth.
        gdRuffleLength = LINELENGTH(CfHem, CbHem)
        Select Case udtStyleText.UStyle
            ' '19th Mid Gown 2' marks a level line at half the skirt length across the full width
            ' and labels it as the cut line for a flounce.
            Case "19th Mid Gown 2"
                dpP0.X = CbWaistPt.X
                dpP0.Y = udtSetting.SkirtFinLength / 2
                dpP1.X = CfWaistPt.X
                dpP1.Y = dpP0.Y
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = -5
                dpP0.Y = (udtSetting.SkirtFinLength / 2) + 0.25
                gsPieceName = "Cut here for flounce"
                Call AddTextBP(dpP0, gsPieceName)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

        ' Placement depends on style. The mid-gown styles get a style label and a drop of 1.25
        ' skirt lengths. The Mantua and late-gown styles are labelled as an underskirt, with an
        ' offset of |CbWaistPt.X| + 15 across and 1.75 lengths down. Any other style gets no label
        ' or separation here.
        Select Case udtStyleText.UStyle
            Case "19th Mid Gown 1", "19th Mid Gown 2"
                dpP0.X = -4
                dpP0.Y = CfWaistPt.Y - 4
                gsPieceName = "Skirt"
                Call DrawStyleText(dpP0, lFL)
                dpP0.X = 0
                dpP0.Y = -(udtSetting.SkirtFinLength * 1.25)
                Call SeparatePieces(lFL, dpP0)
            Case "17th Mantua", "18th Late Gown"
                dpP0.X = -15
                dpP0.Y = CfWaistPt.Y - 4
                gsPieceName = "Underskirt Front/Back"
                Call DrawText(dpP0, lFL)
                dpP0.X = Math.Abs(CbWaistPt.X) + 15
                dpP0.Y = -(udtSetting.SkirtFinLength * 1.75)
                Call SeparatePieces(lFL, dpP0)
        End Select

    End Sub


    ''' <summary>
    ''' Drafts a half-circle skirt with a longer back. When BExtension is 0, the waist is a
    ''' semicircle of radius WaistRadius centered on (0, LengthRadius), so its length πr is half the
    ''' target circumference and the label asks for two cuts. The hem reaches LengthRadius beyond
    ''' the waist at the front and LengthRadius plus TrainLength at the back. For WaistCir 28 and
    ''' WaistEase 1, WaistRadius = 29 / 2π ≈ 4.62, and the waist arc is about 14.5, half of 29.
    ''' </summary>
    Sub HistoricCircleSkirtWithTrain()
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)

        Dim WaistRadius As Double, LengthRadius As Double
        ' The local FExtension hides the module field, so in this routine GetExtensions updates
        ' only the shared BExtension.
        Dim FExtension As Double

        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.ULength
            Case 3
                ' ULength 3 sizes the waist from the empire waist lengths: front plus back,
                ' doubled, is the full circumference at the raised line. The length grows by
                ' RaiseWaist and is rounded to a whole number by CInt.
                WaistRadius = ((gdEmpireFWaistLength + gdEmpireBWaistLength) * 2) / (2 * PI)
                LengthRadius = CInt(udtSetting.SkirtFinLength + udtSetting.RaiseWaist)
            Case 4
                ' ULength 4 starts the skirt at the hip: the radius comes from the eased hip, and
                ' the length is shortened by HipDepth less any raise. SkirtFinLength 40, HipDepth
                ' 8 and RaiseWaist 0 give LengthRadius 32.
                WaistRadius = (udtMeas.HipCir + udtSetting.HipEase) / (2 * PI)
                LengthRadius = CInt(udtSetting.SkirtFinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist))
            Case Else
                WaistRadius = (udtMeas.WaistCir + udtSetting.WaistEase) / (2 * PI)
                LengthRadius = udtSetting.SkirtFinLength
        End Select

        dpP0.X = -WaistRadius
        ' The center-back end of the waist arc is lifted by BExtension, so the waist reaches the
        ' outer line of the back extension drawn further down.
        dpP0.Y = LengthRadius + BExtension
        dpP1.X = 0
        dpP1.Y = LengthRadius - WaistRadius
        dpP2.X = WaistRadius
        dpP2.Y = LengthRadius
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -WaistRadius
        dpP0.Y = LengthRadius
        ' The center-back line runs left from the waist to the hem end. That end is TrainLength
        ' further out than the front hem end at X = WaistRadius + LengthRadius.
        dpP1.X = -(WaistRadius + LengthRadius + udtSetting.TrainLength)
        dpP1.Y = LengthRadius
        ' With a back extension, the center back is drawn in the center-back style and the
        ' extension's outer line is added later at Y + BExtension; without one, center back is a
        ' plain cut edge.
        If BExtension <> 0 Then
            Call DrawCB(dpP0, dpP1)
        Else
            Call AddLineBP(dpP0, dpP1)
        End If

        ' dpP0 is both the start point and the result, so the circle marking lands HipDepth along
        ' center back from the waist end.
        Call Locate(dpP0, dpP1, udtSetting.HipDepth, dpP0)
        Call FilledCircleMarking(dpP0)

        dpP0.X = WaistRadius
        dpP0.Y = LengthRadius
        dpP1.X = WaistRadius + LengthRadius
        dpP1.Y = LengthRadius
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = WaistRadius + 5
        dpP0.Y = LengthRadius - 1
        gsPieceName = "Center Front"
        Call AddTextBP(dpP0, gsPieceName)

        dpP0.X = -WaistRadius - 5
        dpP0.Y = LengthRadius - 1
        gsPieceName = "Center Back"
        Call AddTextBP(dpP0, gsPieceName)

        ' Hem arc through the lifted center-back end, the point straight below the center at Y =
        ' -WaistRadius (a drop of LengthRadius + WaistRadius), and the front end. The center-back
        ' end's extra TrainLength pushes the back of the hem outward.
        dpP0.X = -(WaistRadius + LengthRadius + udtSetting.TrainLength)
        dpP0.Y = LengthRadius + BExtension
        dpP1.X = 0
        dpP1.Y = -WaistRadius
        dpP2.X = LengthRadius + WaistRadius
        dpP2.Y = LengthRadius
        Call AddArcBP(dpP0, dpP1, dpP2)

        If BExtension <> 0 Then
            dpP0.X = -WaistRadius
            dpP0.Y = LengthRadius + BExtension
            dpP1.X = -(WaistRadius + LengthRadius + udtSetting.TrainLength)
            dpP1.Y = LengthRadius + BExtension
            Call AddLineBP(dpP0, dpP1)
        End If

        dpP0.X = 5
        dpP0.Y = LengthRadius - 10
        gsPieceName = "Skirt - Cut 2"
        Call DrawText(dpP0, lFL)

        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

        ' Offset for SeparatePieces: SkirtFinLength plus 10 downward, with no horizontal shift.
        dpP0.X = 0
        dpP0.Y = -(udtSetting.SkirtFinLength + 10)
        Call SeparatePieces(lFL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a wedge-shaped skirt: a straight center front down from the origin, a waist arc swept
    ''' out to center back, and a center-back edge flared by HemFlare and stretched to
    ''' SkirtFinLength plus TrainLength. Closures 20 and 3 add a back extension of width BExtension
    ''' along that edge. '16th Mid Gown' adds a dividing marking and a different label.
    ''' </summary>
    Sub HistoricTriangleSkirt()
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Dim LengthRadius As Double
        Dim FExtension As Double

        GetExtensions(FExtension, BExtension)
        LengthRadius = -(udtSetting.SkirtFinLength)
        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        CfHem.X = 0
        CfHem.Y = LengthRadius
        CbWaistPt.X = -udtMeas.WaistCir
        ' The rough CbWaistPt is overwritten by the LocatePtArc call, which gets the arc's start,
        ' middle and end points with WaistCir as its distance. That result is then used as the
        ' waist arc's end.
        CbWaistPt.Y = udtMeas.WaistCir / 2
        CbHem.X = CbWaistPt.X - (udtMeas.WaistCir / 2)
        ' The first CbHem position sets the base direction of center back and the length INCHtoRAD
        ' works with when it turns HemFlare into dAngle.
        CbHem.Y = CfHem.Y - udtSetting.TrainLength
        Call AddLineBP(CfWaistPt, CfHem)
        dpP0.X = -0.25
        dpP0.Y = 0
        Call LocatePtArc(CfWaistPt, dpP0, CbWaistPt, udtMeas.WaistCir, CbWaistPt)
        Call AddArcBP(CfWaistPt, dpP0, CbWaistPt)
        LegLength = LINELENGTH(CbWaistPt, CbHem)
        dAngle = INCHtoRAD(CbWaistPt, CbHem, udtSetting.HemFlare)
        Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
        ' After the turn by -dAngle, the hem end is reset to SkirtFinLength plus TrainLength from
        ' the waist point along the turned line.
        Call Locate(CbWaistPt, CbHem, udtSetting.SkirtFinLength + udtSetting.TrainLength, CbHem)
        Select Case udtStyle.UClosure
            Case 20
                ' P0 and P1 are taken BExtension in from each end of center back and turned by
                ' gdRAngle with opposite signs, so both land on the same side. The extension is
                ' then closed by the lines joining them to the ends.
                Call Locate(CbWaistPt, CbHem, BExtension, P0)
                Call Locate(CbHem, CbWaistPt, BExtension, P1)
                Call LinePt(CbWaistPt, P0, BExtension, -gdRAngle, P0)
                Call LinePt(CbHem, P1, BExtension, gdRAngle, P1)
                Call DrawCB(CbWaistPt, CbHem)
                Call AddLineBP(P0, P1)
                Call AddLineBP(CbWaistPt, P0)
                Call AddLineBP(CbHem, P1)
            Case 3
                Call DrawCB(CbWaistPt, CbHem)
                Call Locate(CbWaistPt, CbHem, BExtension, P0)
                Call Locate(CbHem, CbWaistPt, BExtension, P1)
                Call LinePt(CbWaistPt, P0, BExtension, -gdRAngle, P0)
                Call LinePt(CbHem, P1, BExtension, gdRAngle, P1)
                Call AddLineBP(P0, P1)
                Call AddLineBP(CbWaistPt, P0)
                Call AddLineBP(CbHem, P1)
            Case Else
                Call AddLineBP(CbWaistPt, CbHem)
        End Select
        Call Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        Call RectangleMarking(dpP0)

        ' The hem arc's middle point sits 0.25 left of the center-front hem, so the curve leaves
        ' center front almost square before sweeping to CbHem. The same small offset is used
        ' throughout the module for arcs that must start square to a straight edge.
        dpP0.X = -0.25
        dpP0.Y = CfHem.Y
        Call AddArcBP(CfHem, dpP0, CbHem)
        Select Case udtStyleText.UStyle
            Case "16th Mid Gown"
                dpP0.X = -0.25
                dpP0.Y = 0
                ' '16th Mid Gown' joins the point 6 along the waist arc to the point 16 along the
                ' hem arc with a marking line.
                Call LocatePtArc(CfWaistPt, dpP0, CbWaistPt, 6, P1)
                dpP0.X = -0.25
                dpP0.Y = CfHem.Y
                Call LocatePtArc(CfHem, dpP0, CbHem, 16, P0)
                Call DrawMarkings(P1, P0)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

        dpP0.X = -5
        dpP0.Y = -5
        Select Case udtStyleText.UStyle
            Case "16th Mid Gown"
                gsPieceName = "Overskirt and Underskirt"
            Case Else
                gsPieceName = "Skirt"
        End Select
        Call DrawText(dpP0, lFL)
        dpP0.X = 0
        ' Offset 0.75 skirt lengths downward.
        dpP0.Y = -(udtSetting.SkirtFinLength * 0.75)
        Call SeparatePieces(lFL, dpP0)

    End Sub


    Sub HistoricFarthingaleSkirtWheel1()

        Dim WaistDepth1 As Double
        Dim WaistDepth2 As Double

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        ' Heights come from the accessory width. CInt rounds Width + 1, so Width 3.4 gives 4 at
        ' center front and 6 at the side. CInt rounds halves to even, so Width 3.5 gives CInt(4.5)
        ' = 4.
        WaistDepth1 = CInt(udtAccess.Width + 1)
        WaistDepth2 = WaistDepth1 + 2
        CfWaistPt.X = 0
        CfWaistPt.Y = WaistDepth1
        FSideWaist.X = -udtAccess.Circum / 2
        FSideWaist.Y = WaistDepth2
        CfHem.X = 0
        CfHem.Y = 0
        FSideHem.X = FSideWaist.X
        FSideHem.Y = 0
        Call DrawMarkings(CfWaistPt, CfHem)

        dpP0.X = CfWaistPt.X - 0.125
        dpP0.Y = CfWaistPt.Y / 2
        Call DrawCFText(dpP0)
        dpP0.X = CfWaistPt.X + 2
        dpP0.Y = CfWaistPt.Y
        Call AddLineBP(CfWaistPt, dpP0)
        dpP0.X = CfHem.X + 2
        dpP0.Y = CfHem.Y
        Call AddLineBP(CfHem, dpP0)
        dpP0.X = CfWaistPt.X + 2
        dpP0.Y = CfWaistPt.Y
        dpP1.X = CfHem.X + 2
        dpP1.Y = CfHem.Y
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = CfWaistPt.X + 1
        dpP0.Y = CfWaistPt.Y
        dpP1.X = CfHem.X + 1
        dpP1.Y = CfHem.Y
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = CfWaistPt.X + 0.875
        dpP0.Y = CfWaistPt.Y / 2
        Call DrawFoldlineText(dpP0)
        dpP0.X = CfWaistPt.X - 0.25
        dpP0.Y = CfWaistPt.Y
        ' The top is split at its midpoint. Each half is an arc whose middle point sits 0.25
        ' beside its outer end, so the line starts level at center front and at the side and meets
        ' in between.
        Call LocateMid(CfWaistPt, FSideWaist, P0)
        Call AddArcBP(CfWaistPt, dpP0, P0)
        gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, P0)
        dpP0.X = FSideWaist.X + 0.25
        dpP0.Y = FSideWaist.Y
        Call AddArcBP(FSideWaist, dpP0, P0)
        gdFWaistLength = gdFWaistLength + LENGTHOFARC(FSideWaist, dpP0, P0)

        Call DrawMarkings(FSideWaist, FSideHem)

        dpP0.X = FSideWaist.X + 0.125
        dpP0.Y = FSideWaist.Y / 2
        Call DrawPlaceOnFoldText(dpP0, 0)
        ' With a seam allowance, the side fold line is continued SeamAll above the top and SeamAll
        ' below the hem as markings.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y + udtSetting.SeamAll
            Call DrawMarkings(FSideWaist, dpP0)
            dpP0.X = FSideHem.X
            dpP0.Y = FSideHem.Y - udtSetting.SeamAll
            Call DrawMarkings(FSideHem, dpP0)
        End If
        Call AddLineBP(CfHem, FSideHem)

        dpP0.X = CfWaistPt.X
        dpP0.Y = CfWaistPt.Y / 2
        dpP1.X = FSideWaist.X
        dpP1.Y = dpP0.Y
        Call DrawMarkings(dpP0, dpP1)
        ' Length1 is the full width, udtAccess.Circum / 2, measured along the half-height marking.
        udtLength.Length1 = LINELENGTH(dpP0, dpP1)

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y / 2
        gsPieceName = "Farthingale Wheel"
        Call DrawStyleText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

    End Sub


    ''' <summary>
    ''' Drafts a panier and its yoke. The panier outline on lSFL uses fixed X positions (-13.5, -18,
    ''' -22.5, -30), and only its vertical scale comes from HipDepth and SkirtFinLength. Three
    ''' marking lines at quarter heights record their lengths in udtLength.Length1 to Length3, with
    ''' Length4 for the hem and Length5 for a diagonal. The yoke on lFL is a curved band whose two
    ''' arc lengths give gdFWaistLength, copied to the back.
    ''' </summary>
    Sub HistoricPanier()

        Dim HemPt As Point2d
        Dim MidHipPt As Point2d
        Dim CurvePt As Point2d

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        CfWaistPt.X = 0
        CfWaistPt.Y = -udtSetting.HipDepth
        CfHem.X = 0
        CfHem.Y = -udtSetting.SkirtFinLength
        MidHipPt.X = -13.5
        MidHipPt.Y = CfWaistPt.Y
        FSideWaist.X = -18
        FSideWaist.Y = CfWaistPt.Y + 1
        FSideHip.X = -18
        FSideHip.Y = CfWaistPt.Y
        FSideHem.X = -30
        FSideHem.Y = CfHem.Y + 1
        HemPt.X = -22.5
        HemPt.Y = CfHem.Y
        CurvePt.X = -10
        CurvePt.Y = CfWaistPt.Y + (FWaist * 0.5)
        ' Both corners are pulled in from their rough positions: the hem corner to 7.5 from HemPt
        ' toward (-30, hem + 1), and the side waist to 4.5 from MidHipPt toward (-18, waist + 1).
        Call Locate(HemPt, FSideHem, 7.5, FSideHem)
        Call Locate(MidHipPt, FSideWaist, 4.5, FSideWaist)
        LegLength = LINELENGTH(CfWaistPt, CfHem)
        Call Locate(CfWaistPt, CfHem, LegLength * 0.25, P0)
        Call Locate(CfWaistPt, CfHem, LegLength * 0.5, P1)
        Call Locate(CfWaistPt, CfHem, LegLength * 0.75, P2)
        LegLength = LINELENGTH(FSideHip, HemPt)
        Call Locate(MidHipPt, HemPt, LegLength * 0.25, P3)
        Call Locate(MidHipPt, HemPt, LegLength * 0.5, P4)
        Call Locate(MidHipPt, HemPt, LegLength * 0.75, P5)
        LegLength = LINELENGTH(FSideWaist, FSideHem)
        Call Locate(FSideWaist, FSideHem, LegLength * 0.25, P6)
        Call Locate(FSideWaist, FSideHem, LegLength * 0.5, P7)
        Call Locate(FSideWaist, FSideHem, LegLength * 0.75, P8)
        ' Copying the center-front heights into P3 to P5 makes the first segment of each marking
        ' level, at 25%, 50% and 75% of the center-front length. The second segment then slants to
        ' the side edge.
        P3.Y = P0.Y
        P4.Y = P1.Y
        P5.Y = P2.Y
        gActiveCAD.SetLayer(-1, lSFL)
        gActiveCAD.SetColor(-1, colLSFront)
        Call DrawMarkings(P0, P3)
        Call DrawMarkings(P3, P6)
        udtLength.Length1 = LINELENGTH(P0, P3)
        udtLength.Length1 = udtLength.Length1 + LINELENGTH(P3, P6)
        Call DrawMarkings(P1, P4)
        Call DrawMarkings(P4, P7)
        udtLength.Length2 = LINELENGTH(P1, P4)
        udtLength.Length2 = udtLength.Length2 + LINELENGTH(P4, P7)
        Call DrawMarkings(P2, P5)
        Call DrawMarkings(P5, P8)
        udtLength.Length3 = LINELENGTH(P2, P5)
        udtLength.Length3 = udtLength.Length3 + LINELENGTH(P5, P8)

        ' A diagonal marking from 4 left of the upper quarter point to the side waist; its length
        ' goes to Length5.
        dpP0.X = P0.X - 4
        dpP0.Y = P0.Y
        Call DrawMarkings(dpP0, FSideWaist)
        udtLength.Length5 = LINELENGTH(dpP0, FSideWaist)

        dpP0.X = 0
        dpP0.Y = FSideHip.Y
        Call AddLineBP(dpP0, CfHem)
        dpP0.X = 0
        dpP0.Y = FSideHip.Y
        Call AddLineBP(dpP0, MidHipPt)
        Call AddLineBP(MidHipPt, FSideWaist)
        Call RectangleMarking(MidHipPt)
        Call AddLineBP(FSideWaist, FSideHem)

        Call AddLineBP(CfHem, HemPt)
        Call AddLineBP(HemPt, FSideHem)
        udtLength.Length4 = LINELENGTH(CfHem, HemPt)
        udtLength.Length4 = udtLength.Length4 + LINELENGTH(HemPt, FSideHem)
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        ' Yoke: a short center-front line from hip level up to 2 above CfWaistPt, then two arcs
        ' through their midpoint to CurvePt. CurvePt sits at X = -10, half of FWaist above
        ' CfWaistPt, which is 3.75 for an eased waist of 30.
        dpP0.X = 0
        dpP0.Y = FSideHip.Y
        dpP1.X = 0
        dpP1.Y = CfWaistPt.Y + 2
        Call AddLineBP(dpP1, dpP0)
        dpP0.X = CfWaistPt.X - 0.25
        dpP0.Y = CfWaistPt.Y + 2
        dpP1.X = 0
        dpP1.Y = CfWaistPt.Y + 2
        Call LocateMid(dpP1, CurvePt, P0)
        Call AddArcBP(dpP1, dpP0, P0)
        LegLength = LENGTHOFARC(dpP1, dpP0, P0)
        dpP0.X = CurvePt.X + 0.25
        dpP0.Y = CurvePt.Y
        Call AddArcBP(P0, dpP0, CurvePt)
        Call AddLineBP(CurvePt, MidHipPt)
        Call FilledCircleMarking(CurvePt)
        Call RectangleMarking(MidHipPt)
        ' The second arc is measured from CurvePt back to the midpoint through the same middle
        ' point, and its length is added to the first, so gdFWaistLength covers the whole yoke
        ' top.
        LegLength = LENGTHOFARC(CurvePt, dpP0, P0) + LegLength
        gdFWaistLength = LegLength
        gdBWaistLength = gdFWaistLength
        dpP0.X = 0
        dpP0.Y = FSideHip.Y
        Call AddLineBP(dpP0, MidHipPt)
        ' Seams are added per layer because the panier and the yoke live on lSFL and lFL.
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(lSFL, colLSFront, True)

        dpP0.X = -5
        dpP0.Y = FSideHip.Y - 2
        gsPieceName = "Panier"
        Call DrawStyleText(dpP0, lSFL)
        dpP0.X = -5
        dpP0.Y = FSideHip.Y + 2
        gsPieceName = "Panier Yoke"
        Call DrawText(dpP0, lFL)
        ' Only the yoke layer is moved, 5 upward.
        dpP0.X = 0
        dpP0.Y = 5
        Call SeparatePieces(lFL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a hoop-skirt panel with center front at X = 0, running from the waist at Y = 0 down
    ''' to -SkirtFinLength. Three hoop markings at 25%, 50% and 75% of the length reach fixed X
    ''' positions -21, -27 and -28.5 and give udtLength.Length2 to Length4. The side runs through
    ''' their ends to (-30, hem). A waistband, a short upper hoop (Length1), the hem (Length5) and a
    ''' diagonal (Length6) complete the panel, and gdFWaistLength is FWaist.
    ''' </summary>
    Sub HistoricHoopSkirt2()

        Dim HemPt As Point2d
        Dim MidHipPt As Point2d
        Dim CurvePt As Point2d

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        CfHem.X = 0
        CfHem.Y = -udtSetting.SkirtFinLength
        MidHipPt.X = -13.5
        MidHipPt.Y = -udtSetting.HipDepth
        FSideWaist.X = -FWaist
        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = -18
        FSideHip.Y = -udtSetting.HipDepth
        FSideHem.X = -30
        FSideHem.Y = CfHem.Y
        HemPt.X = -22.5
        HemPt.Y = CfHem.Y
        CurvePt.X = -10
        CurvePt.Y = CfWaistPt.Y + (FWaist * 0.5)
        LegLength = LINELENGTH(CfWaistPt, CfHem)
        Call Locate(CfWaistPt, CfHem, LegLength * 0.25, P0)
        Call Locate(CfWaistPt, CfHem, LegLength * 0.5, P1)
        Call Locate(CfWaistPt, CfHem, LegLength * 0.75, P2)
        P3.X = -21
        P3.Y = P0.Y
        P4.X = -27
        P4.Y = P1.Y
        P5.X = -28.5
        P5.Y = P2.Y
        Call DrawMarkings(P0, P3)
        udtLength.Length2 = LINELENGTH(P0, P3)
        Call DrawMarkings(P1, P4)
        udtLength.Length3 = LINELENGTH(P1, P4)
        Call DrawMarkings(P2, P5)
        udtLength.Length4 = LINELENGTH(P2, P5)
        Call AddLineBP(CfWaistPt, CfHem)
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y
        Call RectangleMarking(dpP0)
        ' The waist line itself is only a marking. The cut edge is the band top 2 × WaistbandWidth
        ' higher, with a marking at one WaistbandWidth.
        Call DrawMarkings(CfWaistPt, FSideWaist)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        dpP0.X = CfWaistPt.X
        dpP0.Y = CfWaistPt.Y + (udtSetting.WaistbandWidth * 2)
        dpP1.X = FSideWaist.X
        dpP1.Y = dpP0.Y
        Call AddLineBP(CfWaistPt, dpP0)
        Call AddLineBP(FSideWaist, dpP1)
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = CfWaistPt.X
        dpP0.Y = CfWaistPt.Y + udtSetting.WaistbandWidth
        dpP1.X = FSideWaist.X
        dpP1.Y = dpP0.Y
        Call DrawMarkings(dpP0, dpP1)

        ' FSideHip is moved from hip level to 2 above the first hoop marking, and MidHipPt to 1
        ' inside it toward center front. Both feed the side outline and the diagonal below.
        FSideHip.Y = P0.Y + 2
        dpP0.X = 0
        dpP0.Y = FSideHip.Y
        Call DrawMarkings(dpP0, FSideHip)
        udtLength.Length1 = LINELENGTH(dpP0, FSideHip)
        Call Locate(FSideHip, dpP0, 1, MidHipPt)
        Call AddLineBP(FSideWaist, FSideHip)
        Call AddLineBP(FSideHip, P3)
        Call AddLineBP(P3, P4)
        Call AddLineBP(P4, P5)
        Call AddLineBP(P5, FSideHem)
        Call AddLineBP(CfHem, FSideHem)
        udtLength.Length5 = LINELENGTH(CfHem, FSideHem)

        dpP0.X = -22.5
        dpP0.Y = FSideHem.Y
        Call DrawMarkings(dpP0, MidHipPt)
        udtLength.Length6 = LINELENGTH(dpP0, MidHipPt)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, False)
        dpP0.X = -5
        dpP0.Y = FSideHip.Y - 2
        gsPieceName = "Hoop Skirt"
        Call DrawStyleText(dpP0, lFL)

    End Sub


    ''' <summary>
    ''' Drafts a pocket hoop and its base. The hoop is FHip = 0.75 × HipCir wide and SkirtFinLength
    ''' tall, with a top arc bulging 1 above, cross markings at 33% and 67% of the height, and a tab
    ''' FHip / 3 wide on the right. The base on lSBL is FHip / 3 wide, with straight sides 0.75 of
    ''' that deep and a curved bottom reaching 1.2 of it. For HipCir 40: FHip 30, tab and base width
    ''' 10, base sides 7.5, bottom point 12 down.
    ''' </summary>
    Sub HistoricPocketHoop()

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        FHip = udtMeas.HipCir * 0.75
        ' Length1 reports the hoop width scaled by udtGlobal.dUnits and rounded to two decimals.
        udtLength.Length1 = Math.Round(FHip * udtGlobal.dUnits, 2)
        P0.X = 0
        P0.Y = 0
        P1.X = FHip
        P1.Y = 0
        Call AddLineBP(P0, P1)
        Call FilledRectangleMarking(P0)
        Call LocateMid(P0, P1, dpP0)
        Call FilledCircleMarking(dpP0)
        P2.X = 0
        P2.Y = udtSetting.SkirtFinLength
        Call AddLineBP(P0, P2)
        P4.X = FHip / 2
        P4.Y = udtSetting.SkirtFinLength + 1
        P3.X = FHip
        P3.Y = udtSetting.SkirtFinLength
        Call AddArcBP(P2, P4, P3)
        ' gdFWaistLength is the top arc length, a little more than FHip because of the bulge.
        gdFWaistLength = LENGTHOFARC(P2, P4, P3)
        P6.X = FHip / 2
        P6.Y = udtSetting.SkirtFinLength - 5
        ' P4 still holds the top arc's high point here; the following lines reuse it as the 33%
        ' point on the right edge, where the tab starts.
        Call DrawMarkings(P4, P6)
        LegLength = LINELENGTH(P2, P0)
        Call Locate(P2, P0, LegLength * 0.33, dpP2)
        Call Locate(P3, P1, LegLength * 0.33, P4)
        Call DrawMarkings(dpP2, P4)
        Call RectangleMarking(dpP2)
        Call RectangleMarking(P4)
        Call Locate(P2, P0, LegLength * 0.67, dpP2)
        Call Locate(P3, P1, LegLength * 0.67, P5)
        Call DrawMarkings(dpP2, P5)

        Call AddLineBP(P3, P4)
        Call DrawMarkings(P4, P1)

        LegLength = LINELENGTH(P4, P1)
        ' LegLength now becomes FHip / 3, the width shared by the side tab and the base piece.
        LegLength = FHip / 3
        dpP0.X = P4.X + LegLength
        dpP0.Y = P4.Y
        dpP1.X = dpP0.X
        dpP1.Y = P1.Y
        Call AddLineBP(P4, dpP0)
        Call AddLineBP(dpP0, dpP1)
        Call RectangleMarking(dpP0)
        Call FilledRectangleMarking(dpP1)
        Call AddLineBP(P1, dpP1)
        Call FilledRectangleMarking(P1)
        dpP0.X = 5
        dpP0.Y = 5
        gsPieceName = "Pocket Hoop"
        Call DrawStyleText(dpP0, lFL)
        ' The base is drawn from the origin on its own layer, overlapping the hoop until
        ' SeparatePieces moves that layer 7 down.
        gActiveCAD.SetLayer(-1, lSBL)
        gActiveCAD.SetColor(-1, colLSBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LegLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)
        Call FilledRectangleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(LegLength * 0.75)
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = LegLength
        dpP0.Y = 0
        dpP1.X = LegLength
        dpP1.Y = -(LegLength * 0.75)
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = -(LegLength * 0.75)
        dpP1.X = LegLength / 2
        dpP1.Y = -(LegLength + (LegLength * 0.2))
        dpP2.X = LegLength
        dpP2.Y = -(LegLength * 0.75)
        Call AddArcBP(dpP0, dpP1, dpP2)
        Call FilledCircleMarking(dpP1)

        dpP0.X = 5
        dpP0.Y = -5
        gsPieceName = "Pocket Hoop Base"
        Call DrawText(dpP0, lSBL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(lSBL, colLSBack, False)

        dpP0.X = 0
        dpP0.Y = -7
        Call SeparatePieces(lSBL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a one-piece gathered front/back skirt. The waist runs at RaiseWaist from center front
    ''' (X = 0) to center back at -(FHip × SkirtGathers), where FHip is half the eased hip. The
    ''' center-back edge is longer by TrainLength, and the hem is two arcs meeting halfway across.
    ''' Closure 3 adds a back extension, and both waist lengths are a quarter of the eased waist.
    ''' </summary>
    Sub HistoricNineteenEarlySkirt()
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Dim FExtension As Double

        GetExtensions(FExtension, BExtension)
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.RaiseWaist
        ' Example: HipCir 38, HipEase 2 and SkirtGathers 1.5 give FHip 20 and a waist edge 30
        ' wide.
        CbWaistPt.X = -(FHip * udtSetting.SkirtGathers)
        CbWaistPt.Y = udtSetting.RaiseWaist
        CfHem.X = 0
        CfHem.Y = -udtSetting.SkirtFinLength
        CbHem.X = CbWaistPt.X
        CbHem.Y = -(udtSetting.SkirtFinLength + udtSetting.TrainLength)

        Call AddLineBP(CbWaistPt, CfWaistPt)
        Call AddLineBP(CfWaistPt, CfHem)
        Select Case udtStyle.UClosure
            Case 3
                Call DrawCB(CbWaistPt, CbHem)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension
                dpP1.Y = CbHem.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                Call AddLineBP(dpP0, CbWaistPt)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbHem.Y
                Call AddLineBP(dpP0, CbHem)
            Case Else
                Call AddLineBP(CbWaistPt, CbHem)
        End Select
        Call Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        Call RectangleMarking(dpP0)

        LegLength = LINELENGTH(CfHem, CbHem)
        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y
        dpP2.X = CbHem.X + (LegLength / 2)
        ' Division binds first, so the meeting point sits SkirtFinLength plus half the train below
        ' zero. For 40 and 10 that is Y = -45, between the center-front hem at -40 and the
        ' center-back hem at -50.
        dpP2.Y = -(udtSetting.SkirtFinLength + udtSetting.TrainLength / 2)
        Call AddArcBP(CbHem, dpP1, dpP2)
        dpP1.X = CfHem.X - 1
        dpP1.Y = CfHem.Y
        Call AddArcBP(CfHem, dpP1, dpP2)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, False)
        gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        gdBWaistLength = gdFWaistLength
        ' '17th Mantua' is labelled as an underskirt and gets an offset of |CbWaistPt.X| + 10
        ' across and a skirt length down; other styles get only a drop of 10.
        Select Case udtStyleText.UStyle
            Case "17th Mantua"
                dpP0.X = -15
                dpP0.Y = -5
                gsPieceName = "Underskirt Front/Back"
                Call DrawText(dpP0, lFL)
                dpP0.X = Math.Abs(CbWaistPt.X) + 10
                dpP0.Y = -udtSetting.SkirtFinLength
                Call SeparatePieces(lFL, dpP0)
            Case Else
                dpP0.X = -15
                dpP0.Y = -5
                gsPieceName = "Gown Skirt Front/Back"
                Call DrawText(dpP0, lFL)
                dpP0.X = 0
                dpP0.Y = -10
                Call SeparatePieces(lFL, dpP0)
        End Select

    End Sub


    ''' <summary>
    ''' Drafts a narrow front panel on lFL and a side front/back panel on lSFL. Heights come from
    ''' HistoricGetSkirtDimensions and the hemline helper, but the X positions are then overridden:
    ''' the seam between the panels sits a sixth of the eased waist from center front, and the side
    ''' edge sits at half the eased waist. Both panels flare by dAngle. The routine leaves dAngle,
    ''' gdFSideseamLength and gdFHemline for the back draft.
    ''' </summary>
    Sub HistoricNineteenLateSkirtFront()

        Dim SideFrontWaist As Point2d
        Dim SideFrontHip As Point2d
        Dim DartTop As Point2d

        Try

            gActiveCAD.SetLayer(-1, lFL)
            gActiveCAD.SetColor(-1, colLFront)
            Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                            FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                            FDart, BDart)
            ' Only the Y values from this dart call survive; the lines below replace every X it
            ' set.
            Call HistoricCalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(SideFrontHip, FSideHip, FSideHem)
            ' '/ 2 / 3' is a sixth and '/ 2 / 3 * 3' a half of the eased waist. With WaistCir 28
            ' and WaistEase 2, the panel seam is at X = -5 and the side at X = -15.
            RDart1.X = -((udtMeas.WaistCir + udtSetting.WaistEase) / 2 / 3)
            LDart1.X = RDart1.X
            DartPt1.X = RDart1.X
            FSideWaist.X = -((udtMeas.WaistCir + udtSetting.WaistEase) / 2 / 3 * 3)
            FSideHem.X = FSideWaist.X
            FCenterHem.X = RDart1.X
            FCenterHem.Y = 0
            SideFrontHem.X = RDart1.X
            SideFrontHem.Y = 0
            DartTop.X = RDart1.X
            DartTop.Y = RDart1.Y
            SideFrontWaist.X = FSideWaist.X
            SideFrontWaist.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X
            dpP1.Y = SideFrontHem.Y
            ' Angle from a third of HemFlare, measured against the vertical from the side waist
            ' down to Y = 0. It turns the panel seam edges and the side edge.
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

            gActiveCAD.SetLayer(-1, lFL)
            gActiveCAD.SetColor(-1, colLFront)

            Call DrawMarkings(CfWaistPt, SideFrontHip)
            Call AddLineBP(CfWaistPt, RDart1)
            FCenterHem.X = RDart1.X
            FCenterHem.Y = FCenterHem.Y
            LegLength = LINELENGTH(RDart1, FCenterHem)
            ' The front panel's outer edge is turned by -dAngle about RDart1, keeping its length.
            Call LinePt(RDart1, FCenterHem, LegLength, -dAngle, FCenterHem)
            Call AddLineBP(RDart1, FCenterHem)
            Call AddLineBP(SideFrontHip, FCenterHem)
            gdFHemline = LINELENGTH(SideFrontHip, FCenterHem)
            gActiveCAD.SetLayer(-1, lSFL)
            gActiveCAD.SetColor(-1, colLSFront)
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            ' The side edge is turned the same way, then cut to SkirtFinLength - SsDrop from the
            ' side waist.
            Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            Call Locate(FSideWaist, FSideHem, (udtSetting.SkirtFinLength - udtSetting.SsDrop), FSideHem)
            Call AddLineBP(FSideWaist, FSideHem)
            LegLength = LINELENGTH(DartTop, SideFrontHem)
            ' The side panel's seam edge turns by +dAngle, opposite to the front panel edge it
            ' joins. Its length is kept in gdFSideseamLength so the back draft can cut its
            ' matching edge to the same length.
            Call LinePt(DartTop, SideFrontHem, LegLength, dAngle, SideFrontHem)
            Call AddLineBP(DartTop, SideFrontHem)
            gdFSideseamLength = LINELENGTH(DartTop, SideFrontHem)
            Call AddLineBP(LDart1, FSideWaist)
            dpP0.X = LDart1.X - 2
            dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 2
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            Call AddLineBP(FSideHem, SideFrontHem)
            ' gdFHemline ends as the front panel hem plus the side panel hem.
            gdFHemline = gdFHemline + LINELENGTH(SideFrontHem, FSideHem)

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, lFL)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Side Front/Back"
            Call DrawText(dpP0, lSFL)
            If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSFL, colLSFront, True)

            dpP0.X = 0
            dpP0.Y = -30
            Call SeparatePieces(lFL, dpP0)
            ' The side panel gets a horizontal offset of HemFlare + 3 to the left; the front panel
            ' only a drop of 30.
            dpP0.X = -(udtSetting.HemFlare + 3)
            dpP0.Y = -30
            Call SeparatePieces(lSFL, dpP0)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Drafts the back panel that matches the late-nineteenth front. dAngle is not recomputed here,
    ''' so the flare comes from the last routine that set the field, and the panel edge is cut to
    ''' gdFSideseamLength from the front draft. Run HistoricNineteenLateSkirtFront first. The hem is
    ''' two arcs meeting half a train above CbHem, and gdHemLength doubles the front plus back
    ''' hemlines.
    ''' </summary>
    Sub HistoricNineteenLateSkirtBack()

        gActiveCAD.SetLayer(-1, lBL)
        gActiveCAD.SetColor(-1, colLBack)
        Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                        FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                        FDart, BDart)
        Call HistoricCalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' The panel seam sits a sixth of the eased waist in from center back: gdBodyWidth 30 and
        ' an eased waist of 30 give X = -25.
        LDart1.X = -(gdBodyWidth - ((udtMeas.WaistCir + udtSetting.WaistEase) / 2 / 3))
        RDart1.X = LDart1.X
        DartPt1.X = LDart1.X
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        gActiveCAD.SetLayer(-1, lBL)
        gActiveCAD.SetColor(-1, colLBack)

        LegLength = LINELENGTH(CbWaistPt, CbHem)
        Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
        Call AddLineBP(CbWaistPt, CbHem)
        Call Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        Call CircleMarking(dpP0)
        Call AddLineBP(CbWaistPt, LDart1)
        BCenterHem.X = LDart1.X
        BCenterHem.Y = BCenterHem.Y
        LegLength = LINELENGTH(LDart1, BCenterHem)
        Call LinePt(LDart1, BCenterHem, LegLength, dAngle, BCenterHem)
        ' Cutting this edge to the side front panel's seam length keeps the two edges that are
        ' sewn together equal.
        Call Locate(LDart1, BCenterHem, gdFSideseamLength, BCenterHem)
        Call AddLineBP(LDart1, BCenterHem)
        LegLength = LINELENGTH(CbHem, BCenterHem)
        dpP1.X = CbHem.X + 1
        dpP1.Y = CbHem.Y
        ' Meeting point of the two hem arcs: halfway along the chord from CbHem and TrainLength /
        ' 2 above it.
        dpP2.X = CbHem.X + LegLength / 2
        dpP2.Y = CbHem.Y + udtSetting.TrainLength / 2
        Call AddArcBP(CbHem, dpP1, dpP2)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, dpP2)
        dpP1.X = BCenterHem.X - 1
        dpP1.Y = BCenterHem.Y
        Call AddArcBP(BCenterHem, dpP1, dpP2)
        gdBHemline = gdBHemline + LENGTHOFARC(BCenterHem, dpP1, dpP2)
        ' Two halves of front plus back make the full hem; gdFHemline 40 and gdBHemline 35 give
        ' 150.
        gdHemLength = (gdFHemline + gdBHemline) * 2
        If udtSetting.SeamAll > 0 Then AddSeams(lBL, colLBack, True)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, lBL)
        dpP0.X = -(udtSetting.HemFlare * 2.5)
        dpP0.Y = -30
        Call SeparatePieces(lBL, dpP0)
        ' Waist lengths end as a quarter of the eased waist for whatever reads them after this
        ' draft.
        gdFWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        gdBWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)

    End Sub


    ''' <summary>
    ''' Drafts an overskirt front on lCFL. Center front runs from the waist to three quarters of the
    ''' skirt length, and the gathered waist runs out to a quarter of the eased waist times
    ''' SkirtGathers. The side flares out by HemFlare / 2 and ends at half the skirt length, joined
    ''' to center front by a hem arc that starts square to it. An eased waist of 30 with gathers 2
    ''' gives a waist edge 15 wide.
    ''' </summary>
    Sub HistoricNineteenLateOverskirtFront()
        gActiveCAD.SetLayer(-1, lCFL)
        gActiveCAD.SetColor(-1, colLCFront)
        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        CfHem.X = 0
        CfHem.Y = -(udtSetting.SkirtFinLength * 0.75)
        FSideWaist.X = -(((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.SkirtGathers)
        FSideWaist.Y = 0
        FSideHem.X = FSideWaist.X - (udtSetting.HemFlare / 2)
        FSideHem.Y = -(udtSetting.SkirtFinLength * 0.5)
        Call DrawCF(CfWaistPt, CfHem)
        Call AddLineBP(CfWaistPt, FSideWaist)
        Call AddLineBP(FSideWaist, FSideHem)
        dpP0.X = -0.25
        dpP0.Y = CfHem.Y
        Call AddArcBP(CfHem, dpP0, FSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(lCFL, colLCFront, False)
        dpP0.X = -3
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Overskirt Front"
        Call DrawStyleText(dpP0, lCFL)
        ' Math.Abs makes the horizontal offset positive: for FSideHem.X = -18 it is 23.
        dpP0.X = Math.Abs(FSideHem.X - 5)
        dpP0.Y = 10
        Call SeparatePieces(lCFL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a rectangular overskirt back on lCBL from center back at -gdBodyWidth. It is a
    ''' quarter of the eased waist times SkirtGathers wide and SkirtFinLength long, with a circle
    ''' marking HipDepth down center back.
    ''' </summary>
    Sub HistoricNineteenLateOverSkirtBack()

        gActiveCAD.SetLayer(-1, lCBL)
        gActiveCAD.SetColor(-1, colLCBack)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.SkirtFinLength
        BSideWaist.X = -(gdBodyWidth - (((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.SkirtGathers))
        BSideWaist.Y = 0
        BSideHem.X = BSideWaist.X
        BSideHem.Y = -udtSetting.SkirtFinLength
        Call AddLineBP(CbWaistPt, CbHem)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
        Call CircleMarking(dpP0)
        Call AddLineBP(CbWaistPt, BSideWaist)
        Call AddLineBP(BSideWaist, BSideHem)
        Call AddLineBP(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(lCBL, colLCBack, False)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Overskirt Back"
        Call DrawText(dpP0, lCBL)
        dpP0.X = -(udtSetting.HemFlare * 5)
        dpP0.Y = 10
        Call SeparatePieces(lCBL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a bustle panel on lCBL. Center back is flared by HemFlare, then its top is raised to
    ''' Y = 3 and its hem reset to the same length from there; both the back and the waist are drawn
    ''' as arcs. Five cross lines join the back arc to the straight side at 20, 35, 50, 65 and 80%
    ''' of that length: the first three as markings and the last two as boning curves. Their lengths
    ''' go to Length3, Length4, Length5, Length1 and Length2.
    ''' </summary>
    Sub HistoricPetticoatBustle()
        gActiveCAD.SetLayer(-1, lCBL)
        gActiveCAD.SetColor(-1, colLCBack)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.SkirtFinLength
        BSideWaist.X = -(gdBodyWidth - (((udtMeas.WaistCir + udtSetting.WaistEase) / 4) * udtSetting.SkirtGathers))
        BSideWaist.Y = 0
        BSideHem.X = BSideWaist.X
        BSideHem.Y = -udtSetting.SkirtFinLength

        LegLength = LINELENGTH(CbWaistPt, CbHem)
        dAngle = INCHtoRAD(CbWaistPt, CbHem, udtSetting.HemFlare)
        Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
        ' The top is raised after the turn, so the flared direction is kept but the arc starts 3
        ' above the side waist. The following Locate restores the original length from the new
        ' top.
        CbWaistPt.Y = 3
        Call Locate(CbWaistPt, CbHem, LegLength, CbHem)
        ' A middle point 0.01 right of and 0.25 above the hem keeps the center-back arc nearly
        ' straight near the hem.
        dpP0.X = CbHem.X + 0.01
        dpP0.Y = CbHem.Y + 0.25
        Call AddArcBP(CbWaistPt, dpP0, CbHem)
        dpP0.X = BSideWaist.X - 0.25
        dpP0.Y = BSideWaist.Y
        Call AddArcBP(CbWaistPt, dpP0, BSideWaist)
        Call AddLineBP(BSideWaist, BSideHem)
        dpP0.X = BSideWaist.X
        dpP0.Y = BSideWaist.Y - udtSetting.HipDepth
        Call RectangleMarking(dpP0)

        dpP0.X = BSideHem.X - 0.25
        dpP0.Y = BSideHem.Y
        Call AddArcBP(CbHem, dpP0, BSideHem)
        ' gdRuffleLength is the length of the hem arc from center back to the side hem.
        gdRuffleLength = LENGTHOFARC(CbHem, dpP0, BSideHem)
        dpP0.X = CbHem.X + 0.01
        dpP0.Y = CbHem.Y + 0.25
        ' Each cross line pairs a point a fraction of LegLength along the center-back arc with the
        ' point the same distance down the side. The middle point 0.25 left of the side point sets
        ' the curve's direction there.
        Call LocatePtArc(CbWaistPt, dpP0, CbHem, LegLength * 0.2, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.2, P1)
        P2.X = P1.X - 0.25
        P2.Y = P1.Y
        Call DrawArcMarkings(P0, P2, P1)
        udtLength.Length3 = LENGTHOFARC(P0, P2, P1)
        dpP0.X = CbHem.X + 0.01
        dpP0.Y = CbHem.Y + 0.25
        Call LocatePtArc(CbWaistPt, dpP0, CbHem, LegLength * 0.35, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.35, P1)
        P2.X = P1.X - 0.25
        P2.Y = P1.Y
        Call DrawArcMarkings(P0, P2, P1)
        udtLength.Length4 = LENGTHOFARC(P0, P2, P1)
        dpP0.X = CbHem.X + 0.01
        dpP0.Y = CbHem.Y + 0.25
        Call LocatePtArc(CbWaistPt, dpP0, CbHem, LegLength * 0.5, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.5, P1)
        P2.X = P1.X - 0.25
        P2.Y = P1.Y
        Call DrawArcMarkings(P0, P2, P1)
        udtLength.Length5 = LENGTHOFARC(P0, P2, P1)
        dpP0.X = CbHem.X + 0.01
        dpP0.Y = CbHem.Y + 0.25
        Call LocatePtArc(CbWaistPt, dpP0, CbHem, LegLength * 0.65, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.65, P1)
        P2.X = P1.X - 0.25
        P2.Y = P1.Y
        Call DrawBoningCenterCurve(P0, P2, P1)
        udtLength.Length1 = LENGTHOFARC(P0, P2, P1)
        dpP0.X = CbHem.X + 0.01
        dpP0.Y = CbHem.Y + 0.25
        Call LocatePtArc(CbWaistPt, dpP0, CbHem, LegLength * 0.8, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.8, P1)
        P2.X = P1.X - 0.25
        P2.Y = P1.Y
        Call DrawBoningCenterCurve(P0, P2, P1)
        udtLength.Length2 = LENGTHOFARC(P0, P2, P1)

        ' RuffleWidth is overwritten with the distance from the 80% side point to the side hem, a
        ' fifth of SkirtFinLength (8 for a length of 40). Later readers of RuffleWidth, such as
        ' HistoricGetSkirtFinLength, see this value.
        udtSetting.RuffleWidth = LINELENGTH(P1, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(lCBL, colLCBack, False)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Bustle"
        Call DrawText(dpP0, lCBL)
        dpP0.X = 50
        dpP0.Y = udtSetting.SkirtFinLength - 5
        Call SeparatePieces(lCBL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a two-dart petticoat front, in a fixed order: HistoricGetSkirtDimensions sets waist,
    ''' hip and dart sizes, the dart routine places the darts, and the hemline routine sets CfHem.
    ''' HistoricSkirtFrontSeams then draws center front and clears the hemline extensions before
    ''' gdFHemline is summed. The side waist, hip and hem are turned by the CalcAngle result about a
    ''' pivot at the dart point's X and HipDepth below the side waist, raised by SsDrop.
    ''' </summary>
    Sub HistoricDartedPetticoatFront()

        ' The local P0 hides the module field, so the pivot leaves the module's P0 untouched.
        Dim P0 As Point2d

        Try

            gActiveCAD.SetLayer(-1, lFL)
            gActiveCAD.SetColor(-1, colLFront)

            Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                           FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                           FDart, BDart)
            Call HistoricCalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call HistoricSkirtFrontSeams(CfWaistPt, CfHem)
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            P0.X = DartPt1.X
            P0.Y = (FSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth)
            ' dAngle comes from CalcAngle with the pivot and the two dart legs. Each side point is
            ' then turned by -dAngle about the pivot at its own distance.
            dAngle = CalcAngle(P0, RDart1, LDart1)
            LegLength = LINELENGTH(FSideWaist, P0)
            Call LinePt(P0, FSideWaist, LegLength, -dAngle, FSideWaist)
            LegLength = LINELENGTH(FSideHip, P0)
            Call LinePt(P0, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(FMidHip, P0)
            Call LinePt(P0, FMidHip, LegLength, -dAngle, FMidHip)
            ' The hem is found by turning the point on Y = 0 below the side hip, then cutting it
            ' to length below the hip.
            dpP0.X = FSideHip.X
            dpP0.Y = 0
            LegLength = LINELENGTH(P0, dpP0)
            Call LinePt(P0, dpP0, LegLength, -dAngle, FSideHem)
            ' Hemline treatments 1 and 9 shorten the side by RuffleWidth: SkirtFinLength 36,
            ' HipDepth 8 and RuffleWidth 6 put the hem 22 below the hip instead of 28.
            Select Case udtStyle.HemlineTreatment
                Case 1, 9
                    Call Locate(FSideHip, FSideHem, (udtSetting.SkirtFinLength - udtSetting.HipDepth - udtSetting.RuffleWidth), FSideHem)
                Case Else
                    Call Locate(FSideHip, FSideHem, (udtSetting.SkirtFinLength - udtSetting.HipDepth), FSideHem)
            End Select

            ' side front
            Call AddLineBP(CfWaistPt, RDart1)
            Call DrawDartLeg(RDart1, DartPt1)
            Call DrawDartLeg(LDart1, DartPt1)
            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y
            Call AddArcBP(LDart1, dpP1, FSideWaist)
            ' Front waist: the straight span from center front to the near dart leg, |RDart1.X|,
            ' plus the arc from the far leg to the side waist, so the dart opening is left out.
            gdFWaistLength = Math.Abs(RDart1.X) + LENGTHOFARC(LDart1, dpP1, FSideWaist)
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            Call FilledRectangleMarking(FSideHip)

            dpP1.X = -0.25
            dpP1.Y = CfHem.Y
            Call AddArcBP(FSideHem, dpP1, CfHem)
            ' gdFHemlineExt was set to 0 by HistoricSkirtFrontSeams at the start of this draft.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CfHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            Call LocateMid(RDart1, LDart1, MidDart1)
            ' The dart is trued from its two legs, their midpoint and the dart point.
            Call TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

            If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, lFL)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Drafts the matching back with the same steps as HistoricDartedPetticoatFront, with three
    ''' differences: the side points turn by +dAngle, the dart span is measured from center back at
    ''' -gdBodyWidth, and 'Petticoat Bustle' keeps the full side length even with treatments 1 or 9.
    ''' It sets gdRuffleLength from gdFHemline plus gdBHemline, so the front must be drafted first.
    ''' The back seam routine does not clear gdBHemlineExt; the front's does.
    ''' </summary>
    Sub HistoricDartedPetticoatBack()

        ' Local BCwd, MidDart and P0 hide module fields, so the BCwd that
        ' HistoricGetSkirtDimensions fills here stays local and the module's BCwd is unchanged.
        Dim BCwd As Double
        Dim MidDart As Point2d, P0 As Point2d

        gActiveCAD.SetLayer(-1, lBL)
        gActiveCAD.SetColor(-1, colLBack)
        Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                       FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                       FDart, BDart)
        Call HistoricCalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call HistoricSkirtBackSeams(CbWaistPt, CbHem)
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        P0.X = DartPt1.X
        P0.Y = (BSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth)
        dAngle = CalcAngle(P0, RDart1, LDart1)
        Call RAD2DEG(dAngle)
        LegLength = LINELENGTH(BSideWaist, P0)
        Call LinePt(P0, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(BSideHip, P0)
        Call LinePt(P0, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, P0)
        Call LinePt(P0, BMidHip, LegLength, dAngle, BMidHip)
        dpP0.X = BSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(P0, dpP0)
        Call LinePt(P0, dpP0, LegLength, dAngle, BSideHem)
        Select Case udtStyle.HemlineTreatment
            Case 1, 9
                Select Case udtStyleText.UStyle
                    Case "Petticoat Bustle"
                        Call Locate(BSideHip, BSideHem, (udtSetting.SkirtFinLength - udtSetting.HipDepth), BSideHem)
                    Case Else
                        Call Locate(BSideHip, BSideHem, (udtSetting.SkirtFinLength - udtSetting.HipDepth - udtSetting.RuffleWidth), BSideHem)
                End Select
            Case Else
                Call Locate(BSideHip, BSideHem, (udtSetting.SkirtFinLength - udtSetting.HipDepth), BSideHem)
        End Select

        Call AddLineBP(CbWaistPt, LDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)
        dpP1.X = RDart1.X + 0.25
        dpP1.Y = RDart1.Y
        Call AddArcBP(RDart1, dpP1, BSideWaist)
        ' Back waist: the distance from center back to the near dart leg plus the side arc.
        ' gdBodyWidth 30 and LDart1.X = -27 give a straight span of 3.
        gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LENGTHOFARC(RDart1, dpP1, BSideWaist)
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        Call AddLineBP(BSideHip, BSideHem)
        Call FilledRectangleMarking(BSideHip)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        ' Ruffle length is the front hemline from the front draft plus this back hemline.
        gdRuffleLength = gdFHemline + gdBHemline
        dpP0.X = BSideHip.X - 4
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = BSideHip.X - 4
        dpP1.Y = CbHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        Call LocateMid(LDart1, RDart1, MidDart)
        Call TrueFirstBackDart(RDart1, LDart1, MidDart, DartPt1)
        If udtSetting.SeamAll > 0 Then AddSeams(lBL, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, lBL)
        ' The back layer gets an offset of 18 to the left, with no drop.
        dpP0.X = -18
        dpP0.Y = 0
        Call SeparatePieces(lBL, dpP0)

    End Sub


    ''' <summary>
    ''' Same construction as HistoricNineteenLateSkirtFront, and it leaves the same values for the
    ''' back draft. It differs only in placement: the side panel gets an offset of HemFlare + 3 to
    ''' the left with no drop, and the front panel is not moved.
    ''' </summary>
    Sub HistoricNineteenLateSkirtFront2()

        Dim SideFrontWaist As Point2d
        Dim SideFrontHip As Point2d
        Dim DartTop As Point2d

        Try

            gActiveCAD.SetLayer(-1, lFL)
            gActiveCAD.SetColor(-1, colLFront)
            Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                           FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                           FDart, BDart)
            Call HistoricCalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(SideFrontHip, FSideHip, FSideHem)
            RDart1.X = -((udtMeas.WaistCir + udtSetting.WaistEase) / 2 / 3)
            LDart1.X = RDart1.X
            DartPt1.X = RDart1.X
            FSideWaist.X = -((udtMeas.WaistCir + udtSetting.WaistEase) / 2 / 3 * 3)
            FSideHem.X = FSideWaist.X
            FCenterHem.X = RDart1.X
            FCenterHem.Y = 0
            SideFrontHem.X = RDart1.X
            SideFrontHem.Y = 0
            DartTop.X = RDart1.X
            DartTop.Y = RDart1.Y
            SideFrontWaist.X = FSideWaist.X
            SideFrontWaist.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X
            dpP1.Y = SideFrontHem.Y
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

            gActiveCAD.SetLayer(-1, lFL)
            gActiveCAD.SetColor(-1, colLFront)
            Call DrawMarkings(CfWaistPt, SideFrontHip)
            Call AddLineBP(CfWaistPt, RDart1)
            FCenterHem.X = RDart1.X
            FCenterHem.Y = FCenterHem.Y
            LegLength = LINELENGTH(RDart1, FCenterHem)
            Call LinePt(RDart1, FCenterHem, LegLength, -dAngle, FCenterHem)
            Call AddLineBP(RDart1, FCenterHem)
            Call AddLineBP(SideFrontHip, FCenterHem)
            gdFHemline = LINELENGTH(SideFrontHip, FCenterHem)

            gActiveCAD.SetLayer(-1, lSFL)
            gActiveCAD.SetColor(-1, colLSFront)
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            Call Locate(FSideWaist, FSideHem, (udtSetting.SkirtFinLength - udtSetting.SsDrop), FSideHem)
            Call AddLineBP(FSideWaist, FSideHem)
            LegLength = LINELENGTH(DartTop, SideFrontHem)
            Call LinePt(DartTop, SideFrontHem, LegLength, dAngle, SideFrontHem)
            Call AddLineBP(DartTop, SideFrontHem)
            gdFSideseamLength = LINELENGTH(DartTop, SideFrontHem)
            Call AddLineBP(LDart1, FSideWaist)
            dpP0.X = LDart1.X - 2
            dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 2
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            Call AddLineBP(FSideHem, SideFrontHem)
            gdFHemline = gdFHemline + LINELENGTH(SideFrontHem, FSideHem)
            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, lFL)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Side Front/Back"
            Call DrawText(dpP0, lSFL)
            If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(lSFL, colLSFront, True)

            dpP0.X = -(udtSetting.HemFlare + 3)
            dpP0.Y = 0
            Call SeparatePieces(lSFL, dpP0)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Back draft for HistoricNineteenLateSkirtFront2. It uses CalcOneBackSkirtDartPoint and puts
    ''' the panel seam a quarter of the eased waist from center back instead of a sixth. It has no
    ''' hip marking and closes the hem with one straight line. Like the first back draft, it reuses
    ''' dAngle, gdFSideseamLength and gdFHemline from the front.
    ''' </summary>
    Sub HistoricNineteenLateSkirtBack2()

        gActiveCAD.SetLayer(-1, lBL)
        gActiveCAD.SetColor(-1, colLBack)
        Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                       FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                       FDart, BDart)
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        ' '/ 2 / 2' is a quarter of the eased waist: gdBodyWidth 30 and an eased waist of 30 give
        ' X = -22.5.
        LDart1.X = -(gdBodyWidth - ((udtMeas.WaistCir + udtSetting.WaistEase) / 2 / 2))
        RDart1.X = LDart1.X
        DartPt1.X = LDart1.X
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        gActiveCAD.SetLayer(-1, lBL)
        gActiveCAD.SetColor(-1, colLBack)
        LegLength = LINELENGTH(CbWaistPt, CbHem)
        Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
        Call AddLineBP(CbWaistPt, CbHem)
        Call AddLineBP(CbWaistPt, LDart1)
        BCenterHem.X = LDart1.X
        BCenterHem.Y = BCenterHem.Y
        LegLength = LINELENGTH(LDart1, BCenterHem)
        Call LinePt(LDart1, BCenterHem, LegLength, dAngle, BCenterHem)
        Call Locate(LDart1, BCenterHem, gdFSideseamLength, BCenterHem)
        Call AddLineBP(LDart1, BCenterHem)
        Call AddLineBP(CbHem, BCenterHem)
        gdBHemline = LINELENGTH(CbHem, BCenterHem)
        gdHemLength = (gdFHemline + gdBHemline) * 2
        If udtSetting.SeamAll > 0 Then AddSeams(lBL, colLBack, True)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, lBL)
        dpP0.X = -(udtSetting.HemFlare * 3)
        dpP0.Y = 0
        Call SeparatePieces(lBL, dpP0)

        gdFWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        gdBWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)

    End Sub


    ''' <summary>
    ''' Drafts a gathered half-circle skirt whose waist semicircle, centered on (Length, Length),
    ''' has radius GatherWidth / 2π, so the arc is half of GatherWidth. The front side runs left by
    ''' LengthRadius and the back side right by LengthRadius + TrainLength, and the hem arc passes
    ''' through both ends. An eased waist of 30 and SkirtGathers 2 give GatherWidth 60, WaistRadius
    ''' ≈ 9.55 and a waist arc of 30.
    ''' </summary>
    Sub HistoricGatheredCircleSkirt()
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)

        Dim WaistRadius As Double, Length As Double, LengthRadius As Double
        Dim GatherWidth As Double

        GetExtensions(FExtension, BExtension)
        Length = udtSetting.SkirtFinLength
        LengthRadius = udtSetting.SkirtFinLength
        Select Case udtStyle.ULength
            Case 3
                ' Only ULength 3 changes the radius: RaiseWaist is added and the result rounded by
                ' CInt. Length, which fixes the center, stays SkirtFinLength.
                LengthRadius = CInt(udtSetting.SkirtFinLength + udtSetting.RaiseWaist)
        End Select
        GatherWidth = (udtMeas.WaistCir + udtSetting.WaistEase) * udtSetting.SkirtGathers
        WaistRadius = GatherWidth / (2 * PI)
        dpP0.X = Length - WaistRadius
        dpP0.Y = Length
        dpP1.X = Length
        dpP1.Y = Length - WaistRadius
        dpP2.X = Length + WaistRadius
        dpP2.Y = Length + BExtension
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = Length - WaistRadius
        dpP0.Y = Length
        dpP1.X = Length - WaistRadius - LengthRadius
        dpP1.Y = Length
        Call AddLineBP(dpP0, dpP1)
        Call Locate(dpP0, dpP1, udtSetting.HipDepth, dpP0)
        Call RectangleMarking(dpP0)
        dpP0.X = Length + WaistRadius
        dpP0.Y = Length
        dpP1.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
        dpP1.Y = Length
        ' Closures 3 and 20 draw the right side as center back. Closure 20 adds the extension's
        ' outer line BExtension above it, and closure 3 also closes the extension's two ends.
        Select Case udtStyle.UClosure
            Case 3, 20
                Call DrawCB(dpP0, dpP1)
            Case Else
                Call AddLineBP(dpP0, dpP1)
        End Select
        Call Locate(dpP0, dpP1, udtSetting.HipDepth, dpP0)
        Call RectangleMarking(dpP0)
        Select Case udtStyle.UClosure
            Case 20
                dpP0.X = Length + WaistRadius
                dpP0.Y = Length + BExtension
                dpP1.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
                dpP1.Y = Length + BExtension
                Call AddLineBP(dpP0, dpP1)
            Case 3
                dpP0.X = Length + WaistRadius
                dpP0.Y = Length + BExtension
                dpP1.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
                dpP1.Y = Length + BExtension
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = Length + WaistRadius
                dpP0.Y = Length
                dpP1.X = Length + WaistRadius
                dpP1.Y = Length + BExtension
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
                dpP0.Y = Length
                dpP1.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
                dpP1.Y = Length + BExtension
                Call AddLineBP(dpP0, dpP1)
        End Select

        Select Case udtStyleText.UStyle
            Case "16th Late Gown"
                ' For '16th Late Gown', the hem arc's points are set up to find the point 12 along
                ' it, and a center-front line is drawn from the front waist end to that point.
                dpP0.X = Length - WaistRadius - LengthRadius
                dpP0.Y = Length
                dpP1.X = Length
                dpP1.Y = Length - WaistRadius - LengthRadius
                dpP2.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
                dpP2.Y = Length
                Call LocatePtArc(dpP0, dpP1, dpP2, 12, P0)
                dpP0.X = Length - WaistRadius
                dpP0.Y = Length
                Call DrawCF(dpP0, P0)
        End Select

        dpP0.X = Length - WaistRadius - LengthRadius
        dpP0.Y = Length
        dpP1.X = Length
        dpP1.Y = Length - WaistRadius - LengthRadius
        dpP2.X = Length + WaistRadius + LengthRadius + udtSetting.TrainLength
        dpP2.Y = Length + BExtension
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = Length + 5
        dpP0.Y = Length - 20
        gsPieceName = "Skirt"
        Call DrawStyleText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

        ' Offset 1.5 skirt lengths left and down.
        dpP0.X = -(udtSetting.SkirtFinLength * 1.5)
        dpP0.Y = -(udtSetting.SkirtFinLength * 1.5)
        Call SeparatePieces(lFL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a gathered upper skirt on lSFL shaped like the circle skirt: a waist semicircle of
    ''' radius GatherWidth / 2π centered on (LengthRadius, LengthRadius), a left side Length long
    ''' and a right side Length + 4, joined by a hem arc. Length is a third of SkirtFinLength
    ''' rounded by CInt, so 36 gives 12 and a right side of 16.
    ''' </summary>
    Sub HistoricGatheredUpperSkirt()
        gActiveCAD.SetLayer(-1, lSFL)
        gActiveCAD.SetColor(-1, colLSFront)

        Dim WaistRadius As Double, Length As Double, Length2 As Double, LengthRadius As Double
        Dim GatherWidth As Double

        Length = CInt(udtSetting.SkirtFinLength / 3)
        LengthRadius = Length
        Length2 = Length + 4
        GatherWidth = (udtMeas.WaistCir + udtSetting.WaistEase) * udtSetting.SkirtGathers
        WaistRadius = GatherWidth / (2 * PI)
        dpP0.X = LengthRadius - WaistRadius
        dpP0.Y = LengthRadius
        dpP1.X = LengthRadius
        dpP1.Y = LengthRadius - WaistRadius
        dpP2.X = LengthRadius + WaistRadius
        dpP2.Y = LengthRadius
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = LengthRadius - WaistRadius
        dpP0.Y = LengthRadius
        dpP1.X = LengthRadius - WaistRadius - Length
        dpP1.Y = LengthRadius
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = LengthRadius + WaistRadius
        dpP0.Y = LengthRadius
        dpP1.X = LengthRadius + WaistRadius + Length2
        dpP1.Y = LengthRadius
        Call AddLineBP(dpP0, dpP1)
        ' The hip notch goes only on the longer right side.
        Call Locate(dpP0, dpP1, udtSetting.HipDepth, dpP0)
        Call RectangleMarking(dpP0)
        dpP0.X = LengthRadius - WaistRadius - Length
        dpP0.Y = LengthRadius
        dpP1.X = LengthRadius
        dpP1.Y = LengthRadius - WaistRadius - Length
        dpP2.X = LengthRadius + WaistRadius + Length2
        dpP2.Y = LengthRadius
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = LengthRadius + WaistRadius + 1
        dpP0.Y = LengthRadius - 5
        gsPieceName = "Upper Skirt"
        Call DrawStyleText(dpP0, lSFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lSFL, colLSFront, True)
        dpP0.X = Length2 * 4
        dpP0.Y = -(Length * 3)
        Call SeparatePieces(lSFL, dpP0)
    End Sub


    ''' <summary>
    ''' Drafts a bliaut skirt panel whose center-front marking runs from Y = 0 down SkirtFinLength -
    ''' HipDepth, with a straight top out to FSideHem. A hem arc runs from the center-front hem up
    ''' to FSideHem, so the panel has no separate side edge. FSideHem.X is the average of the GetHip
    ''' values times SkirtGathers, plus SkirtFinLength. For 10, 10, 1.5 and 40 that is 15 + 40 = 55
    ''' to the left, with a notch at 15.
    ''' </summary>
    Sub HistoricBliautSkirt()

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Dim SkirtLength As Double

        SkirtLength = -(udtSetting.SkirtFinLength - udtSetting.HipDepth)
        Call GetHip(FHip, BHip)
        FSideHem.X = -((((FHip + BHip) / 2) * udtSetting.SkirtGathers) + udtSetting.SkirtFinLength)
        FSideHem.Y = 0
        CfHem.X = 0
        CfHem.Y = SkirtLength
        dpP0.X = 0
        dpP0.Y = 0
        Call DrawMarkings(dpP0, CfHem)
        If udtSetting.SeamAll > 0 Then

            dpP1.X = 0
            dpP1.Y = udtSetting.SeamAll
            Call DrawMarkings(dpP0, dpP1)
            dpP1.X = 0
            dpP1.Y = CfHem.Y - udtSetting.SeamAll
            Call DrawMarkings(dpP1, CfHem)

        End If
        Call AddLineBP(dpP0, FSideHem)
        dpP0.X = -(((FHip + BHip) / 2) * udtSetting.SkirtGathers)
        dpP0.Y = 0
        Call RectangleMarking(dpP0)
        dpP0.X = -0.25
        dpP0.Y = CfHem.Y
        Call AddArcBP(CfHem, dpP0, FSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

        dpP0.X = 0
        dpP0.Y = -(udtSetting.SkirtFinLength + 3)
        Call SeparatePieces(lFL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a flat bustle on lFL: center back SkirtFinLength tall at X = 0, BHip (half the eased
    ''' hip) wide, with the waist curving down 4 toward the side. Marking lines run at 6 and 7 below
    ''' the waist, two across the lower part, and one 0.25 above the hem. A rectangle beyond the
    ''' side carries the lower part further out. Both waist lengths are set to BWaist, a quarter of
    ''' the eased waist.
    ''' </summary>
    Sub HistoricFrillBustle()

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)

        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
        CbWaistPt.X = 0
        CbWaistPt.Y = udtSetting.SkirtFinLength
        CbHem.X = 0
        CbHem.Y = 0
        BSideWaist.X = -BHip
        BSideWaist.Y = CbWaistPt.Y - 4
        BSideHem.X = -BHip
        BSideHem.Y = 0
        Call DrawCB(CbWaistPt, CbHem)
        If udtSetting.SeamAll > 0 Then

            dpP0.X = CbWaistPt.X
            dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
            Call DrawMarkings(CbWaistPt, dpP0)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            Call DrawMarkings(CbHem, dpP0)

        End If
        dpP0.X = CbWaistPt.X - 0.25
        dpP0.Y = CbWaistPt.Y
        Call AddArcBP(CbWaistPt, dpP0, BSideWaist)
        Call AddLineBP(CbHem, BSideHem)
        gdRuffleLength = LINELENGTH(CbHem, BSideHem)
        dpP0.X = CbHem.X
        dpP0.Y = CbWaistPt.Y - 6
        dpP1.X = -(BHip / 3)
        dpP1.Y = dpP0.Y
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = BSideWaist.X
        dpP0.Y = CbWaistPt.Y - 7
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = CbHem.X
        dpP0.Y = CbWaistPt.Y - 6
        LegLength = LINELENGTH(dpP0, CbHem)
        Call Locate(dpP0, CbHem, LegLength * 0.33, P0)
        Call Locate(CbHem, dpP0, LegLength * 0.36, P1)
        dpP1.X = BSideWaist.X
        dpP1.Y = P0.Y
        Call DrawMarkings(dpP1, P0)
        dpP1.X = BSideWaist.X
        dpP1.Y = P1.Y
        Call DrawMarkings(dpP1, P1)
        dpP0.X = BSideWaist.X
        dpP0.Y = CbHem.Y + 0.25
        dpP1.X = CbHem.X
        dpP1.Y = dpP0.Y
        Call DrawMarkings(dpP0, dpP1)
        ' The extension rectangle is as wide as P0 is high above the hem, 16.08 in the example
        ' above, and runs from P0's height down to the hem.
        LegLength = LINELENGTH(P0, CbHem)
        dpP0.X = BSideWaist.X
        dpP0.Y = P0.Y
        Call AddLineBP(BSideWaist, dpP0)
        Call DrawMarkings(dpP0, BSideHem)
        dpP0.X = BSideWaist.X + 0.75
        dpP0.Y = BSideWaist.Y + 0.375
        dpP1.X = dpP0.X
        dpP1.Y = BSideHem.Y
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = BSideWaist.X
        dpP0.Y = CbWaistPt.Y - 7
        Call CircleMarking(dpP0)
        Call CircleMarking(BSideHem)
        dpP0.X = BSideWaist.X
        dpP0.Y = P0.Y
        dpP1.X = BSideWaist.X - LegLength
        dpP1.Y = P0.Y
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = BSideWaist.X - LegLength
        dpP0.Y = P0.Y
        dpP1.X = BSideWaist.X - LegLength
        dpP1.Y = CbHem.Y
        Call AddLineBP(dpP0, dpP1)
        dpP1.X = BSideWaist.X - LegLength
        dpP1.Y = CbHem.Y
        Call AddLineBP(BSideHem, dpP1)

        dpP0.X = -5
        dpP0.Y = 5
        gsPieceName = "Bustle"
        Call DrawStyleText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)

        gdFWaistLength = BWaist
        gdBWaistLength = BWaist

    End Sub


    ''' <summary>
    ''' Drafts a darted bustle on lFL: a yoke Length (6) deep above a panel BHip wide. Its waist
    ''' carries three darts centered at 25, 50 and 75% along the waist curve, with dart points 5.5,
    ''' 4.75 and 3.5 deep. The dart width is set so the three darts together take up the waist
    ''' span's excess over BWaist. The piece is mirrored about center back before it is labelled.
    ''' </summary>
    Sub HistoricDartedFrillBustle()
        Dim Length As Double

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Length = 6
        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
        ' This first dart width, a quarter of the hip-waist difference, only places the
        ' center-back waist point half a width left of center back. It is replaced once the waist
        ' span is measured.
        dDartWidth = ((BHip - BWaist) / 4)
        CbWaistPt.X = -(dDartWidth / 2)
        CbWaistPt.Y = udtSetting.SkirtFinLength
        CbHem.X = 0
        CbHem.Y = 0
        BSideWaist.X = -BHip
        BSideWaist.Y = CbWaistPt.Y - Length
        BSideHem.X = -BHip
        BSideHem.Y = 0
        dpP0.X = CbHem.X
        dpP0.Y = CbWaistPt.Y - Length
        Call DrawCB(dpP0, CbHem)
        Call AddLineBP(dpP0, CbWaistPt)
        Call AddLineBP(CbHem, BSideHem)
        Call AddLineBP(BSideWaist, BSideHem)
        LegLength = LINELENGTH(CbWaistPt, BSideWaist)
        ' Example: BHip 20 and BWaist 7.5 put CbWaistPt at X ≈ -1.56. The span to the side waist,
        ' 6 lower, is about 19.39, so each dart is (19.39 - 7.5) / 3 ≈ 3.96 wide.
        dDartWidth = (LegLength - BWaist) / 3
        dpP0.X = CbWaistPt.X - 0.25
        dpP0.Y = CbWaistPt.Y
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.25, P0)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.25 - (dDartWidth / 2), P0a)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.25 + (dDartWidth / 2), P0b)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.5, P1)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.5 - (dDartWidth / 2), P1a)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.5 + (dDartWidth / 2), P1b)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.75, P2)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.75 - (dDartWidth / 2), P2a)
        Call LocatePtArc(CbWaistPt, dpP0, BSideWaist, LegLength * 0.75 + (dDartWidth / 2), P2b)

        Call AddLineBP(P0a, CbWaistPt)
        Call LocateMid(P0a, P0b, P0c)
        ' Each dart point starts at its center, turned by -gdRAngle from the near leg's direction,
        ' and is then pulled back along that line to its depth. The waist is drawn as straight
        ' segments between the darts.
        Call LinePt(P0c, P0a, LegLength, -gdRAngle, P0d)
        Call Locate(P0c, P0d, Length - 0.5, P0d)
        Call AddLineBP(P0a, P0d)
        Call AddLineBP(P0b, P0d)

        Call AddLineBP(P1a, P0b)
        Call LocateMid(P1a, P1b, P1c)
        Call LinePt(P1c, P1a, LegLength, -gdRAngle, P1d)
        Call Locate(P1c, P1d, Length - 1.25, P1d)
        Call AddLineBP(P1a, P1d)
        Call AddLineBP(P1b, P1d)

        Call AddLineBP(P2a, P1b)
        Call LocateMid(P2a, P2b, P2c)
        Call LinePt(P2c, P2a, LegLength, -gdRAngle, P2d)
        Call Locate(P2c, P2d, Length - 2.5, P2d)
        Call AddLineBP(P2a, P2d)
        Call AddLineBP(P2b, P2d)

        Call AddLineBP(BSideWaist, P2b)
        dpP0.X = CbHem.X
        dpP0.Y = CbWaistPt.Y - Length
        dpP1.X = -(BHip / 3)
        dpP1.Y = dpP0.Y
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = BSideWaist.X
        dpP0.Y = BSideWaist.Y * 0.75
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = CbHem.X
        dpP0.Y = CbWaistPt.Y - Length
        LegLength = LINELENGTH(dpP0, CbHem)
        Call Locate(dpP0, CbHem, LegLength * 0.33, P0)
        Call Locate(CbHem, dpP0, LegLength * 0.33, P1)
        dpP1.X = BSideWaist.X
        dpP1.Y = P0.Y
        Call DrawMarkings(dpP1, P0)
        dpP1.X = BSideWaist.X
        dpP1.Y = P1.Y
        Call DrawMarkings(dpP1, P1)
        ' Facing length and width are both the distance from the 33% line to the hem.
        gdFacingLength = LINELENGTH(P0, CbHem)
        gdFacingWidth = gdFacingLength
        ' MirrorPiece gets the center-back line, from the yoke corner down to CbHem, as its axis.
        Call MirrorPiece(lFL, dpP0, CbHem)
        dpP0.X = -5
        dpP0.Y = 5
        gsPieceName = "Bustle"
        Call DrawStyleText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, False)
        gdFWaistLength = BWaist
        gdBWaistLength = BWaist

    End Sub


    ''' <summary>
    ''' Drafts a ruched bustle base on lFL. Center back runs from WaistTop at the origin down
    ''' SkirtFinLength, and a waist arc BWaist long runs from the top to WaistHem. A ruffle edge
    ''' leaves WaistHem square to that arc and runs half the skirt length, and a bottom edge runs
    ''' out half of BWaist from center back, then curves up to meet it. Length1 records the waist
    ''' arc, and gdRuffleLength the ruffle edge, bottom line and curve. gsPieceName ends as 'Bustle
    ''' Top', which is not drawn here.
    ''' </summary>
    Sub HistoricRuchedBustle()

        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Dim WaistTop As Point2d
        Dim WaistCenter As Point2d
        Dim WaistHem As Point2d
        Dim RuffleEnd As Point2d

        Call GetWaist(FWaist, BWaist)
        WaistTop.X = 0
        WaistTop.Y = 0
        WaistCenter.X = 0
        WaistCenter.Y = -udtSetting.SkirtFinLength
        WaistHem.X = -BWaist
        WaistHem.Y = 1
        dpP0.X = -0.25
        dpP0.Y = 0
        Call LocatePtArc(WaistTop, dpP0, WaistHem, BWaist, WaistHem)
        Call AddArcBP(WaistHem, dpP0, WaistTop)
        udtLength.Length1 = LENGTHOFARC(WaistHem, dpP0, WaistTop)
        ' P0 is taken 0.25 along the arc from WaistHem and turned by -gdRAngle about WaistHem,
        ' giving the direction of the ruffle edge.
        Call LocatePtArc(WaistHem, dpP0, WaistTop, 0.25, P0)
        Call LinePt(WaistHem, P0, 0.25, -gdRAngle, P0)
        Call Locate(WaistHem, P0, udtSetting.SkirtFinLength, RuffleEnd)
        Call Locate(RuffleEnd, WaistHem, udtSetting.SkirtFinLength / 2, P1)
        Call AddLineBP(WaistHem, P1)
        gdRuffleLength = LINELENGTH(WaistHem, P1)

        P0.X = -(BWaist * 0.5)
        P0.Y = WaistCenter.Y
        P2.X = P0.X - 0.25
        P2.Y = P0.Y
        Call AddLineBP(WaistCenter, P0)
        Call AddArcBP(P0, P2, P1)
        gdRuffleLength = gdRuffleLength + LINELENGTH(WaistCenter, P0)
        gdRuffleLength = gdRuffleLength + LENGTHOFARC(P0, P2, P1)
        Call DrawMarkings(WaistTop, WaistCenter)
        ' Circle markings split center back into thirds; the third point lands on WaistCenter and
        ' gets no marking.
        LegLength = (LINELENGTH(WaistTop, WaistCenter)) / 3
        Call Locate(WaistTop, WaistCenter, LegLength, P0)
        Call Locate(WaistTop, WaistCenter, LegLength * 2, P1)
        Call Locate(WaistTop, WaistCenter, LegLength * 3, P2)
        Call CircleMarking(P0)
        Call CircleMarking(P1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = WaistTop.X
            dpP0.Y = WaistTop.Y + udtSetting.SeamAll
            Call DrawMarkings(WaistTop, dpP0)
            dpP0.X = WaistCenter.X
            dpP0.Y = WaistCenter.Y - udtSetting.SeamAll
            Call DrawMarkings(WaistCenter, dpP0)
            dpP0.X = -0.25
            ' The place-on-fold label sits just left of center back, half of CollarWidth below the
            ' top.
            dpP0.Y = WaistTop.Y - (udtSetting.CollarWidth / 2)
            Call DrawPlaceOnFoldText(dpP0, 0)
        End If

        dpP0.X = -3
        dpP0.Y = WaistTop.Y - 1
        gsPieceName = "Bustle Base"
        Call DrawStyleText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
        ' Facing size: 1.5 skirt lengths by four times BWaist, 45 by 30 for a length of 30 and
        ' BWaist 7.5.
        gdFacingLength = (udtSetting.SkirtFinLength * 1.5)
        gdFacingWidth = BWaist * 4
        gsPieceName = "Bustle Top"

    End Sub


    ''' <summary>
    ''' Drafts three bustle pieces from one center back at -gdBodyWidth. A stay on lBL widens from
    ''' BWaist at the waist to BHip at the hem. A triangular side on lSBL starts at BSideWaist, with
    ''' its top FWaist wide. A gathered bustle on lCBL is BWaist × SkirtGathers wide, with a flared
    ''' center back. Six slanted markings across the bustle store their lengths in udtLength, and
    ''' RuffleWidth is fixed at 2.
    ''' </summary>
    Sub HistoricHalfBustle()
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        gdFWaistLength = FWaist
        gdBWaistLength = BWaist

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = 0
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.SkirtFinLength

        gActiveCAD.SetLayer(-1, lBL)
        gActiveCAD.SetColor(-1, colLBack)
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = -udtSetting.SkirtFinLength

        Call DrawMarkings(CbWaistPt, CbHem)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CbWaistPt.X
            dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
            Call DrawMarkings(CbWaistPt, dpP0)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.SeamAll
            Call DrawMarkings(CbHem, dpP0)
        End If
        Call AddLineBP(CbWaistPt, BSideWaist)
        Call AddLineBP(BSideWaist, BSideHem)
        Call AddLineBP(CbHem, BSideHem)
        dpP0.X = CbWaistPt.X + 3
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Bustle Stay"
        Call DrawText(dpP0, lBL)

        gActiveCAD.SetLayer(-1, lSBL)
        gActiveCAD.SetColor(-1, colLSBack)
        ' CfWaistPt is reused as the far top corner of the side piece, FWaist right of BSideWaist,
        ' so after this routine the module's CfWaistPt does not hold a center-front point.
        CfWaistPt.X = BSideWaist.X + FWaist
        CfWaistPt.Y = CbWaistPt.Y
        FSideHem.X = BSideWaist.X
        FSideHem.Y = CbHem.Y
        Call AddLineBP(CfWaistPt, BSideWaist)
        Call AddLineBP(BSideWaist, FSideHem)
        Call AddLineBP(CfWaistPt, FSideHem)
        dpP0.X = BSideWaist.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Bustle Side"
        Call DrawText(dpP0, lSBL)

        gActiveCAD.SetLayer(-1, lCBL)
        gActiveCAD.SetColor(-1, colLCBack)

        ' BSideWaist and BSideHem are reassigned for the bustle, so the stay and side piece must
        ' be drawn before this point.
        BSideWaist.X = -(gdBodyWidth - (BWaist * udtSetting.SkirtGathers))
        BSideWaist.Y = 0
        BSideHem.X = BSideWaist.X
        BSideHem.Y = -udtSetting.SkirtFinLength

        ' LegLength is SkirtFinLength here, taken before the flare turn; the turned hem is then
        ' reset to SkirtFinLength from the waist.
        LegLength = LINELENGTH(CbWaistPt, CbHem)
        dAngle = INCHtoRAD(CbWaistPt, CbHem, udtSetting.HemFlare)
        Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
        Call Locate(CbWaistPt, CbHem, udtSetting.SkirtFinLength, CbHem)

        Call AddLineBP(CbWaistPt, CbHem)
        Call AddLineBP(CbWaistPt, BSideWaist)
        Call AddLineBP(BSideWaist, BSideHem)
        Call AddLineBP(CbHem, BSideHem)
        gdRuffleLength = LINELENGTH(CbHem, BSideHem)
        ' Markings start on center back at 20, 20, 35, 50, 65 and 80% of LegLength and end on the
        ' side at 20, 35, 45, 60, 75 and 90%, so all but the first slope down toward the side.
        ' Lengths go to Length1, Length6, Length2, Length3, Length4 and Length5 in that order.
        Call Locate(CbWaistPt, CbHem, LegLength * 0.2, P2)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.2, P1)
        Call DrawMarkings(P2, P1)
        udtLength.Length1 = LINELENGTH(P2, P1)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.35, P1)
        Call DrawMarkings(P2, P1)
        udtLength.Length6 = LINELENGTH(P2, P1)
        Call Locate(CbWaistPt, CbHem, LegLength * 0.35, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.45, P1)
        Call DrawMarkings(P0, P1)
        udtLength.Length2 = LINELENGTH(P0, P1)
        Call Locate(CbWaistPt, CbHem, LegLength * 0.5, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.6, P1)
        Call DrawMarkings(P0, P1)
        udtLength.Length3 = LINELENGTH(P0, P1)
        Call Locate(CbWaistPt, CbHem, LegLength * 0.65, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.75, P1)
        Call DrawMarkings(P0, P1)
        udtLength.Length4 = LINELENGTH(P0, P1)
        Call Locate(CbWaistPt, CbHem, LegLength * 0.8, P0)
        Call Locate(BSideWaist, BSideHem, LegLength * 0.9, P1)
        Call DrawMarkings(P0, P1)
        udtLength.Length5 = LINELENGTH(P0, P1)

        udtSetting.RuffleWidth = 2
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Bustle"
        Call DrawText(dpP0, lCBL)
        ' Seams are added on all three layers; the last argument differs only for the side piece.
        If udtSetting.SeamAll > 0 Then AddSeams(lBL, colLBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(lCBL, colLCBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(lSBL, colLSBack, True)
        dpP0.X = 40
        dpP0.Y = 0
        Call SeparatePieces(lCBL, dpP0)
        dpP0.X = 10
        dpP0.Y = 0
        Call SeparatePieces(lSBL, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts an early-eighteenth skirt with a train. Center front is a marking from the waist
    ''' given by HistoricGetSkirtDimensions down to Y = 0, with a small extension. The waist rises
    ''' to a center-back point (FWaist + BWaist) × SkirtGathers to the left and FWaist + BWaist
    ''' higher, drawn as two arcs through the midpoint. Center back is turned by gdRAngle from the
    ''' waist chord at SkirtFinLength + TrainLength, and the hem closes with a train corner and two
    ''' arcs back to center front.
    ''' </summary>
    Sub HistoricEighteenEarlySkirt()

        Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                       FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                       FDart, BDart)
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)

        CfHem.X = CfWaistPt.X
        CfHem.Y = 0
        Call DrawMarkings(CfWaistPt, CfHem)
        dpP0.X = CfWaistPt.X + 2
        dpP0.Y = CfWaistPt.Y + 2
        dpP1.X = CfHem.X + 6
        dpP1.Y = CfHem.Y
        Call AddLineBP(CfWaistPt, dpP0)
        Call AddLineBP(dpP0, dpP1)
        ' Example: FWaist and BWaist of 7.5 with gathers 2 put the center-back waist 30 left of
        ' center front and 15 above the center-front waist.
        CbWaistPt.X = -((FWaist + BWaist) * udtSetting.SkirtGathers)
        CbWaistPt.Y = CfWaistPt.Y + (FWaist + BWaist)
        Call LocateMid(CfWaistPt, CbWaistPt, P0)
        dpP0.X = P0.X - 0.25
        dpP0.Y = P0.Y
        Call AddArcBP(CbWaistPt, dpP0, P0)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        Call AddArcBP(CfWaistPt, dpP0, P0)

        Call Locate(CbWaistPt, CfWaistPt, udtSetting.SkirtFinLength + udtSetting.TrainLength, CbHem)
        Call LinePt(CbWaistPt, CbHem, udtSetting.SkirtFinLength + udtSetting.TrainLength, -gdRAngle, CbHem)
        Call DrawMarkings(CbWaistPt, CbHem)

        If udtSetting.SeamAll > 0 Then
            ' Negative distances are passed, so the SeamAll markings lie beyond each end of center
            ' back rather than along it.
            Call Locate(CbHem, CbWaistPt, -udtSetting.SeamAll, dpP0)
            Call DrawMarkings(CbHem, dpP0)
            Call Locate(CbWaistPt, CbHem, -udtSetting.SeamAll, dpP0)
            Call DrawMarkings(CbWaistPt, dpP0)
        End If

        ' Train corner: P0 is half a train back up center back, turned by gdRAngle, and P1 is a
        ' further half train turned again from P0. P2 and P3 are then built from P1 toward the
        ' center-front hem for the two closing arcs.
        Call Locate(CbHem, CbWaistPt, udtSetting.TrainLength / 2, P0)
        Call LinePt(CbHem, P0, udtSetting.TrainLength / 2, -gdRAngle, P0)
        Call AddLineBP(CbHem, P0)

        Call LinePt(P0, CbHem, udtSetting.TrainLength / 2, -gdRAngle, P1)
        Call AddLineBP(P0, P1)
        Call Locate(P1, P0, -(udtSetting.TrainLength / 4), P2)
        Call Locate(P2, CfHem, udtSetting.TrainLength / 4, P3)
        Call Locate(P2, CfHem, (udtSetting.TrainLength / 4) - 0.25, P2)
        dpP1.X = CfHem.X + 6
        dpP1.Y = CfHem.Y
        Call AddArcBP(dpP1, CfHem, P3)
        Call AddArcBP(P1, P2, P3)
        dpP0.X = -3
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt"
        Call DrawText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
    End Sub


    ''' <summary>
    ''' Drafts a one-piece gathered front/back skirt. The waist runs from center front, at the
    ''' height HistoricGetSkirtDimensions gives it, to -GatherWidth, and center front runs down to Y
    ''' = 0. Center back slants out and down by TrainLength in both directions. Closure 16 adds a
    ''' filled circle HipDepth down center back.
    ''' </summary>
    Sub HistoricLateSeventeenSkirt()
        gActiveCAD.SetLayer(-1, lFL)
        gActiveCAD.SetColor(-1, colLFront)
        Dim GatherWidth As Double

        Call HistoricGetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, _
                                       FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                       FDart, BDart)

        ' Half the raw waist, without ease, times the gather ratio; WaistCir 28 and gathers 2 give
        ' 28.
        GatherWidth = (udtSetting.SkirtGathers * udtMeas.WaistCir) / 2
        CbWaistPt.X = -GatherWidth
        CbWaistPt.Y = CfWaistPt.Y
        CfHem.X = 0
        CfHem.Y = 0
        CbHem.X = -(GatherWidth + udtSetting.TrainLength)
        ' With that width and TrainLength 10, CbHem lands at (-38, -10).
        CbHem.Y = -udtSetting.TrainLength
        FSideHem.X = 0
        FSideHem.Y = 0
        Call AddLineBP(CfWaistPt, CbWaistPt)
        Call DrawMarkings(CfWaistPt, CfHem)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            Call DrawMarkings(CfWaistPt, dpP0)
            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y - udtSetting.SeamAll
            Call DrawMarkings(CfHem, dpP0)
        End If
        Call AddLineBP(CbWaistPt, CbHem)
        Select Case udtStyle.UClosure
            Case 16
                Call Locate(CbWaistPt, CbHem, udtSetting.HipDepth, P0)
                Call FilledCircleMarking(P0)
        End Select
        ' With a train, the hem is two arcs meeting at the midpoint between the center-front hem
        ' at the origin and CbHem; a TrainLength of 0 or less gives a straight hem.
        If udtSetting.TrainLength > 0 Then
            Call LocateMid(FSideHem, CbHem, P0)
            dpP0.X = CbHem.X + 0.25
            dpP0.Y = CbHem.Y
            Call AddArcBP(CbHem, dpP0, P0)
            dpP0.X = FSideHem.X - 0.25
            dpP0.Y = FSideHem.Y
            Call AddArcBP(FSideHem, dpP0, P0)
        Else
            Call AddLineBP(FSideHem, CbHem)
        End If
        dpP0.X = CfWaistPt.X - 4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Front/Back"
        Call DrawStyleText(dpP0, lFL)
        If udtSetting.SeamAll > 0 Then AddSeams(lFL, colLFront, True)
        dpP0.X = 0
        dpP0.Y = -(udtSetting.SkirtFinLength * 1.25)
        Call SeparatePieces(lFL, dpP0)

    End Sub


    ''' <summary>
    ''' Returns finished lengths for front, back, side front and side back by style name: negative
    ''' heights below the waist for gowns, and the rounded ruffle width or 0 for petticoats. Outputs
    ''' a branch does not assign keep the values the caller passed in. '16th Mid Gown' sets only the
    ''' front, and 'Petticoat Bustle' without a hemline treatment sets only front and back. '19th
    ''' Late Gown' with a component flag other than 1 or 5, or a waist style outside 1 to 3, leaves
    ''' the matching outputs alone.
    ''' </summary>
    Sub HistoricGetSkirtFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double, _
                                  ByRef SideFrontFinLength As Double, ByRef SideBackFinLength As Double)

        Select Case udtStyleText.UStyle
            Case "17th Early Gown 1"
                FrontFinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
                SideFrontFinLength = -udtSetting.FinLength
                SideBackFinLength = -udtSetting.FinLength
            Case "19th Late Gown"
                Select Case giComponentFlag
                    Case 1
                        Select Case udtStyle.FWaistStyle
                            Case 1
                                FrontFinLength = -udtSetting.FinLength
                                SideFrontFinLength = -udtSetting.FinLength
                            Case 2
                                ' CInt rounds halves to even: HipDepth 8 and CfWaistDepth 1.5 give
                                ' CInt(-6.5) = -6.
                                FrontFinLength = CInt(-(udtSetting.HipDepth - udtSetting.CfWaistDepth))
                                SideFrontFinLength = CInt(-udtSetting.HipDepth)
                            Case 3
                                FrontFinLength = CInt(-(udtSetting.FinLength + udtSetting.CfWaistDepth))
                                SideFrontFinLength = -udtSetting.FinLength
                        End Select
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                BackFinLength = -udtSetting.FinLength
                                SideBackFinLength = -udtSetting.FinLength
                            Case 2
                                BackFinLength = CInt(-(udtSetting.FinLength - udtSetting.CbWaistDepth))
                                SideBackFinLength = -udtSetting.FinLength
                            Case 3
                                BackFinLength = CInt(-(udtSetting.FinLength + udtSetting.CbWaistDepth))
                                SideBackFinLength = -udtSetting.FinLength
                        End Select
                    ' Component 5 sets the front to 0 and the back to -TrainLength; the side
                    ' outputs keep their passed values.
                    Case 5
                        FrontFinLength = 0
                        BackFinLength = -udtSetting.TrainLength
                End Select
            Case "Petticoat Bustle"
                ' 'Petticoat Bustle' gives the ruffle width only to the front outputs; the back
                ' outputs are 0.
                If udtStyle.HemlineTreatment > 0 Then
                    FrontFinLength = CInt(udtSetting.RuffleWidth)
                    SideFrontFinLength = CInt(udtSetting.RuffleWidth)
                    BackFinLength = 0
                    SideBackFinLength = 0
                Else
                    FrontFinLength = 0
                    BackFinLength = 0
                End If
            Case "Ruffled Petticoat", "Darted Petticoat", "Petticoat"
                If udtStyle.HemlineTreatment > 0 Then
                    FrontFinLength = CInt(udtSetting.RuffleWidth)
                    BackFinLength = CInt(udtSetting.RuffleWidth)
                    SideFrontFinLength = CInt(udtSetting.RuffleWidth)
                    SideBackFinLength = CInt(udtSetting.RuffleWidth)
                Else
                    FrontFinLength = 0
                    BackFinLength = 0
                    SideFrontFinLength = 0
                    SideBackFinLength = 0
                End If
            Case "16th Mid Gown"
                FrontFinLength = -udtSetting.SkirtFinLength
            Case "15th Late Gown", "16th Early Gown"
                FrontFinLength = -udtSetting.FinLength
                BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
                SideFrontFinLength = -udtSetting.FinLength
                SideBackFinLength = -udtSetting.FinLength
            Case "16th Empire Gown"
                FrontFinLength = -udtSetting.SkirtFinLength
                BackFinLength = -(udtSetting.SkirtFinLength + udtSetting.TrainLength)
                SideFrontFinLength = -udtSetting.SkirtFinLength
                SideBackFinLength = -udtSetting.SkirtFinLength
            Case Else
                FrontFinLength = -udtSetting.FinLength
                SideFrontFinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
                SideBackFinLength = -udtSetting.FinLength
        End Select

    End Sub


    ''' <summary>
    ''' Draws the back hem and lower panel seams of a late-nineteenth gown across three layers: side
    ''' back on lUSSL, a back panel on lUS and center back on lU. The panel and center hem points
    ''' are first set below FinLength, by about one third and two thirds of CbWaistDepth. Each layer
    ''' then gets its seams from the dart points and a hem arc. gdBHemline sums the straight
    ''' distances between hem points plus gdBHemlineExt, not the arc lengths.
    ''' </summary>
    Sub NineteenLateGownHemShapes(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, _
                                  ByVal BPanelHem As Point2d, ByVal WaistLeftDart As Point2d, _
                                  ByVal WaistRightDart As Point2d, ByVal SideWaistRightDart As Point2d, _
                                  ByVal SideWaistLeftDart As Point2d, ByVal BLDartPoint As Point2d, _
                                  ByVal SideBLDartPoint As Point2d, ByVal BSideHem As Point2d)
        ' Example: FinLength 40 and CbWaistDepth 3 give Y = -40.75 for the panel hem (one third,
        ' less 0.25) and Y = -42 for the center hem.
        BPanelHem.Y = -(udtSetting.FinLength + ((udtSetting.CbWaistDepth / 3)) - 0.25)
        BCenterHem.Y = -(udtSetting.FinLength + ((udtSetting.CbWaistDepth / 3) * 2))

        gActiveCAD.SetLayer(-1, lUSSL)
        gActiveCAD.SetColor(-1, colUSSBack)
        Call AddLineBP(SideBLDartPoint, SideWaistRightDart)
        Call FilledRectangleMarking(SideBLDartPoint)
        Call AddLineBP(BPanelHem, SideBLDartPoint)
        dpP0.X = BPanelHem.X + 0.25
        dpP0.Y = BPanelHem.Y
        Call AddArcBP(BSideHem, dpP0, BPanelHem)
        Dim SideHem As Double
        ' The side hem is kept as a chord length while the layers change, and it is added into
        ' gdBHemline below.
        SideHem = LINELENGTH(BSideHem, BPanelHem)

        gActiveCAD.SetLayer(-1, lUS)
        gActiveCAD.SetColor(-1, colUSBack)
        Call AddLineBP(SideBLDartPoint, SideWaistLeftDart)
        Call AddLineBP(BLDartPoint, WaistRightDart)
        Call FilledRectangleMarking(BLDartPoint)
        Call FilledRectangleMarking(SideBLDartPoint)
        Call AddLineBP(BCenterHem, BLDartPoint)
        Call AddLineBP(BPanelHem, SideBLDartPoint)
        dpP0.X = BPanelHem.X - 0.25
        dpP0.Y = BPanelHem.Y
        Call AddArcBP(BPanelHem, dpP0, BCenterHem)
        gdBHemline = LINELENGTH(BPanelHem, BCenterHem) + SideHem

        gActiveCAD.SetLayer(-1, lU)
        gActiveCAD.SetColor(-1, colUBack)
        Call AddLineBP(BLDartPoint, WaistLeftDart)
        Call FilledRectangleMarking(BLDartPoint)
        Call AddLineBP(BCenterHem, BLDartPoint)
        dpP0.X = CbHem.X + 0.25
        dpP0.Y = CbHem.Y
        Call AddArcBP(CbHem, dpP0, BCenterHem)
        gdBHemline = gdBHemline + LINELENGTH(BCenterHem, CbHem) + gdBHemlineExt

    End Sub


    ''' <summary>
    ''' Sets the base geometry for darted skirts: front and back quarter waist and hip shifted by
    ''' SSMove, dart uptake, the waist and side-hip points, and optional drops at center front,
    ''' center back and side. The ByRef names hide the module fields, but the callers here pass
    ''' those fields, so the results land in the shared state; FHip, BHip and Sideseam are written
    ''' directly. When the computed waist lengths miss their targets, the difference is spread over
    ''' the darts.
    ''' </summary>
    Sub HistoricGetSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, _
                             ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, _
                             ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, _
                             ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, _
                             ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)

        Sideseam = udtSetting.SkirtFinLength
        FWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        BWaist = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        ' A positive or negative SSMove moves width between back and front the same way: FWaist
        ' gains SSMove and BWaist loses it. A quarter of 7.5 with SSMove 0.5 gives 8 and 7; with
        ' -0.5 it gives 7 and 8.
        If udtSetting.SSMove = 0 Then

        ElseIf udtSetting.SSMove > 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If

        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        If udtSetting.SSMove = 0 Then

        ElseIf udtSetting.SSMove > 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip + Math.Abs(udtSetting.SSMove)
        End If
        Sideseam = udtSetting.SkirtFinLength
        gdFrontHip = FHip
        gdBackHip = BHip
        Dim dart As Double
        ' CalcSkirtDartUptake fills FDart, BDart and the local dart. Only dart is used below, to
        ' set the side waist that much closer to center front than the side hip: FHip 10 and dart
        ' 1 put the side waist at -9 and the side hip at -10.
        Call CalcSkirtDartUptake(FDart, BDart, dart)
        FCwd = udtSetting.FDartPosition
        BCwd = udtSetting.BDartPosition
        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.SkirtFinLength
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtSetting.SkirtFinLength
        FSideWaist.X = -(FHip - dart)
        FSideWaist.Y = Sideseam
        ' Back points mirror the front from center back at -gdBodyWidth: gdBodyWidth 30, BHip 10
        ' and dart 1 put the side waist at -21 and the side hip at -20.
        BSideWaist.X = -(gdBodyWidth - (BHip - dart))
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        ' A center-front or center-back drop lowers that center waist point to SkirtFinLength
        ' minus the drop.
        If udtSetting.CfDrop <> 0 Then
            CfWaistPt.X = 0
            CfWaistPt.Y = udtSetting.SkirtFinLength - udtSetting.CfDrop
        End If
        If udtSetting.CbDrop <> 0 Then
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = udtSetting.SkirtFinLength - udtSetting.CbDrop
        End If

        ' LocatePtArc gets the side waist, a point 0.25 above the side hip and the side hip
        ' itself, with SsDrop as the distance. Its result replaces the side waist, so the waist
        ' ends lower along the curve toward the hip.
        If udtSetting.SsDrop <> 0 Then
            ' Curve the side seams down to the dropped waist
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If

        ' When the length from CalcFrontWaistLength or CalcBackWaistLength differs from its
        ' target, each dart of that kind grows by an equal share: FWaistLen 8.25, FWaist 7.75 and
        ' two front darts add 0.25 to FDart. With no darts of a kind, that difference stays.
        FWaistLen = CalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
        BWaistLen = CalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
        If FWaistLen = FWaist And BWaistLen = BWaist Then

        Else

            If udtStyle.NumFWaistDarts > 0 Then
                FDart = FDart + ((FWaistLen - FWaist) / udtStyle.NumFWaistDarts)
            End If
            If udtStyle.NumBWaistDarts > 0 Then
                BDart = BDart + ((BWaistLen - BWaist) / udtStyle.NumBWaistDarts)
            End If

        End If

    End Sub


End Module
