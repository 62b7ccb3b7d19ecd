' Drafts the leg-opening, centre and crotch lines of leotard pattern pieces in the active CAD
' drawing, choosing the geometry from udtStyle.LeotardLegStyle. The two maillot routines handle
' the front and back of a maillot, and the other two handle front and back leg pieces that also
' draw a centre line running above the waist. The front routines measure leftwards from a centre
' front at X = 0, and the back routines measure from a back centre at X = -gdBodyWidth; Y is 0 at
' the waist and negative downwards. Each routine writes the drawn leg-curve length into
' gdFLegLength or gdBLegLength, and uses the module-level points below as shared scratch space.
Option Strict Off
Option Explicit On

Imports BribeDor.modCalculations
Imports BribeDor.modConstants
Imports BribeDor.modFunctionCalls
Imports BribeDor.modConvertXData
Imports BribeDor.modLayerConstants
Imports BribeDor.modMarkings
Imports BribeDor.modStructures
Imports BribeDor.modLIBGlobals
Imports BribeDor.modConversion

Module modLeotardLegStyles
    ''' <summary>
    ''' Scratch geometry shared by all four routines and overwritten on every call; each routine
    ''' assigns what it reads within the same call, so nothing carries over between calls.
    ''' </summary>
    Private Inseam As modStructures.Point2d
    Private Ss As modStructures.Point2d
    Private FCrotchExt As Double
    Private BCrotchExt As Double
    Private CrotchInt As modStructures.Point2d
    Private MidHip As modStructures.Point2d
    Private MidCrotch As modStructures.Point2d

    ''' <summary>
    ''' General-purpose point slots, reassigned between draw calls; the same slot often means a
    ''' different point a few lines later.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d

    Private CrotchPt As modStructures.Point2d
    Private LegLength As Double
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d,
            TempLegLength As Double

    ''' <summary>
    ''' Result of gActiveCAD.Last; mirror-line XData is attached only when it is True.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Draws the front maillot leg curve in up to two arcs, records its length in gdFLegLength, and
    ''' then draws the centre front and crotch lines; style 4 instead builds an extended crotch with
    ''' its own centre line.
    ''' </summary>
    Friend Sub MaillotFrontLegCut(ByVal BWaistPt As Point2d,
                                  ByVal FWaist As Double,
                                  ByVal FHip As Double,
                                  ByVal nHipDepth As Double,
                                  ByVal FInseam As Double,
                                  ByVal Crotch As Double)
        'sets up front leg cuts for maillot

        Select Case udtStyle.LeotardLegStyle
            ' Example with FHip 8 and nHipDepth 7: the upper arc runs from the waist through (-8,
            ' -6.5) to (-8, -6.875), and the lower arc continues from there down to the inseam at
            ' (-FInseam, -Crotch).
            Case 1  'copr stock pattern
                'Front leg - center dart
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip
                dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            ' The waist-to-hip arc is only measured here, not drawn; P0 is taken halfway along it
            ' and P1 a further 0.25 back towards the waist, and the upper arc is drawn from
            ' BWaistPt through P1 to P0.
            Case 2  'No dart
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = (-FInseam)
                dpP2.Y = (-Crotch)
                AddArcBP(P0, dpP1, dpP2)
                ' gdFLegLength covers only the lower arc from P0 to the inseam, not the upper
                ' curve.
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 3  'dart but intersects with hip curve
                'side leg: dart intersect with hip curve
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                ' The offset comes from gdCrotchDepth and udtSetting.HipDepth rather than the
                ' nHipDepth argument. With crotch depth 10 and hip depth 7, P0 lies at offset -3
                ' and P1 at -2.75 along the line through the two hip points, so they are 0.25
                ' apart.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y - 0.05

                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = (-FInseam)
                dpP2.Y = (-Crotch)
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 4 'with crotch
                'add front leg with crotch

                FCrotchExt = (FHip * gdFCrotch - 0.5)
                ' The double negation leaves FCrotchExt - 1.5, a positive X, so this point lies
                ' right of the centre front and 3 below crotch level; with the example above it is
                ' (2, -Crotch - 3).
                Inseam.X = -(-(FCrotchExt - 1.5))
                Inseam.Y = -(Crotch + 3.0#)
                ' Ss sits at crotch level, 0.5 in from the hip line towards the centre front.
                Ss.X = -(FHip - 0.5)
                Ss.Y = -Crotch
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -FHip
                dpP2.Y = -nHipDepth
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip
                dpP0.Y = -nHipDepth
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = FCrotchExt
                dpP1.Y = -Crotch
                AddLineBP(Inseam, dpP1)
                dpP1.X = Ss.X + 0.25
                dpP1.Y = Ss.Y
                AddArcBP(Ss, dpP1, Inseam)
                ' In this style the recorded leg length is only the curve from Ss down to the
                ' extended inseam point.
                gdFLegLength = LENGTHOFARC(Ss, dpP1, Inseam)
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                dpP1.X = 0.0#
                dpP1.Y = -(Crotch + FCrotchExt)
                dpP2.X = FCrotchExt
                dpP2.Y = -Crotch
                P0.X = FCrotchExt - 0.25
                P0.Y = -Crotch
                ' The two reference segments passed to FindInt run along X = 0 and along Y =
                ' -Crotch, and the result goes to CrotchInt.
                FindInt(dpP0, dpP1, dpP2, P0, CrotchInt)
                LocateMid(dpP1, CrotchInt, MidHip)
                LocateMid(dpP2, CrotchInt, MidCrotch)
                ' MidHip starts halfway between (0, -(Crotch + FCrotchExt)) and CrotchInt and is
                ' then raised 3; the crotch arc then runs from it to (FCrotchExt, -Crotch).
                MidHip.Y = MidHip.Y + 3.0#
                dpP0.X = FCrotchExt
                dpP0.Y = -Crotch
                dpP1.X = MidHip.X
                dpP1.Y = MidHip.Y - 0.25
                AddArcBP(MidHip, dpP1, dpP0)
        End Select

        ' Style 4 replaces the usual centre front and crotch lines with one line from the waist
        ' down to the raised MidHip.
        Select Case udtStyle.LeotardLegStyle
            Case 4
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                AddLineBP(dpP0, MidHip)
            Case Else
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                dpP1.X = 0.0#
                dpP1.Y = -Crotch
                ' Only closure 0 gets a centre-front line from DrawCF tagged as a mirror line; any
                ' other closure gets a plain line.
                Select Case udtStyle.UClosure
                    Case 0
                        DrawCF(dpP0, dpP1)
                        ' Mirror XData is attached to whatever entity gActiveCAD.Last reports
                        ' through glEHandle0, so it must follow the DrawCF call directly.
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        ' When a seam allowance is set, a second centre-front line is drawn,
                        ' SeamAll longer below the crotch; this one is not tagged.
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = 0.0#
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            DrawCF(dpP0, dpP1)
                        End If
                    Case Else
                        AddLineBP(dpP0, dpP1)
                End Select
                ' Crotch line from the centre front across to the front inseam.
                dpP0.X = 0.0#
                dpP0.Y = -(Crotch)
                dpP1.X = (-FInseam)
                dpP1.Y = (-Crotch)
                AddLineBP(dpP0, dpP1)
        End Select
        ' Sets layer 100 and colour colUFront through gActiveCAD; the back maillot routine uses
        ' the same colour.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Mirrors MaillotFrontLegCut for the back piece. Back X values are measured from the back
    ''' centre, so a width w from that centre becomes -(gdBodyWidth - w).
    ''' </summary>
    Friend Sub MaillotBackLegCut(ByVal BWaistPt As Point2d,
                                 ByVal BWaist As Double,
                                 ByVal BHip As Double,
                                 ByVal nHipDepth As Double,
                                 ByVal BInseam As Double,
                                 ByVal Crotch As Double)
        'sets up back legs of maillot

        Select Case udtStyle.LeotardLegStyle
            ' Three-part curve. Example with gdBodyWidth 20, BHip 9 and nHipDepth 7: waist to
            ' (-11, -6.875), then through (-13, -8.75) to (-14.75, -9.5), then to the inseam.
            Case 1 'center dart leotard
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(nHipDepth - 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 2.0))
                dpP1.Y = -(nHipDepth + 1.75)
                dpP2.X = (-(gdBodyWidth - (BHip - 3.75)))
                dpP2.Y = (-(nHipDepth + 2.5))
                AddArcBP(dpP0, dpP1, dpP2)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = (-(gdBodyWidth - (BHip - 3.75)))
                dpP0.Y = (-(nHipDepth + 2.5))
                dpP1.X = (-(gdBodyWidth - BInseam - 0.25))
                dpP1.Y = (-(Crotch - 0.25))
                dpP2.X = (-(gdBodyWidth - BInseam))
                dpP2.Y = (-(Crotch))
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                ' The back leg length is the sum of the two arcs below the hip; the waist-to-hip
                ' arc is not included.
                gdBLegLength = LegLength + TempLegLength
            Case 2 'no dart and larger side leg
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = (-(gdBodyWidth - BInseam))
                dpP0.Y = (-Crotch)
                ' LocateMid writes into P1, replacing the point 0.25 short of halfway with the
                ' midpoint between the inseam point and P0; later lines use P1 in this new sense.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                ' This arc runs from the new midpoint back up to P0, bowing 0.25 down and towards
                ' the back centre; its length is added to the lower arc's length.
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = (-(gdBodyWidth - (BInseam + 0.125)))
                dpP1.Y = (-(Crotch - 0.25))
                dpP2.X = (-(gdBodyWidth - BInseam))
                dpP2.Y = (-(Crotch))
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            ' Same as style 2, except that P0 and P1 come from straight-line offsets along the hip
            ' points, and the final control point sits 0.25 rather than 0.125 past the inseam.
            Case 3 'no dart and larger side leg
                'side leg - dart intesect with hip curve
                dpP0.X = (-(gdBodyWidth - BWaist))
                dpP0.Y = 0
                dpP1.X = (-(gdBodyWidth - BHip))
                dpP1.Y = (-(nHipDepth - 0.5))
                dpP2.X = (-(gdBodyWidth - BHip))
                dpP2.Y = (-(nHipDepth - 0.125))

                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)

                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = (-(gdBodyWidth - BInseam))
                dpP0.Y = (-Crotch)
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = (-(gdBodyWidth - (BInseam + 0.25)))
                dpP1.Y = (-(Crotch - 0.25))
                dpP2.X = (-(gdBodyWidth - BInseam))
                dpP2.Y = (-(Crotch))
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength

            Case 4 'with crotch
                'add back leg with crotch
                BCrotchExt = (BHip * gdBCrotch)
                ' Lies beyond the back centre (X below -gdBodyWidth), 3 below crotch level, and
                ' 1.5 short of the crotch point.
                Inseam.X = -(gdBodyWidth + (BCrotchExt - 1.5))
                Inseam.Y = (-(Crotch + 3.0#))
                Ss.X = (-((gdBodyWidth - BHip) + 0.5))
                Ss.Y = (-Crotch)
                dpP1.X = (-(gdBodyWidth - BHip))
                dpP1.Y = (-(nHipDepth - 0.25))
                dpP2.X = (-(gdBodyWidth - BHip))
                dpP2.Y = (-nHipDepth)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = (-(gdBodyWidth - BHip))
                dpP0.Y = (-nHipDepth)
                AddLineBP(dpP0, Ss)
                ' The crotch tip sits BCrotchExt past the back centre at crotch level.
                CrotchPt.X = -(gdBodyWidth + BCrotchExt)
                CrotchPt.Y = (-Crotch)
                AddLineBP(CrotchPt, Inseam)
                dpP1.X = Ss.X - 0.5
                dpP1.Y = Ss.Y
                AddArcBP(Inseam, dpP1, Ss)
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)
                dpP1.X = CrotchPt.X + 0.25
                dpP1.Y = CrotchPt.Y
                dpP2.X = -gdBodyWidth
                dpP2.Y = -nHipDepth
                P0.X = -gdBodyWidth
                P0.Y = -(nHipDepth - 0.25)
                ' The reference segments here are horizontal at crotch level from CrotchPt and
                ' vertical along the back centre near hip depth.
                FindInt(CrotchPt, dpP1, dpP2, P0, CrotchInt)
                LocateMid(CrotchPt, CrotchInt, MidCrotch)
                LocateMid(dpP2, CrotchInt, MidHip)
                ' MidCrotch moves a third of the CrotchPt-to-CrotchInt gap towards CrotchPt.
                ' Example: CrotchPt at X -24 and CrotchInt at X -20 put the midpoint at -22, which
                ' then moves to about -23.33.
                MidCrotch.X = MidCrotch.X + (CrotchPt.X - CrotchInt.X) / 3.0#
                P1.X = MidCrotch.X + 0.25
                P1.Y = MidCrotch.Y
                AddArcBP(MidCrotch, P1, MidHip)
                AddLineBP(CrotchPt, MidCrotch)
        End Select

        Select Case udtStyle.LeotardLegStyle
            Case 4
                dpP0.X = (-gdBodyWidth)
                dpP0.Y = 0.0#
                dpP1.X = (-gdBodyWidth)
                dpP1.Y = (-Crotch)
                ' Back centre drawn only from the waist to MidHip in the crotch style.
                AddLineBP(dpP0, MidHip)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0.0#
                dpP1.X = -gdBodyWidth
                dpP1.Y = -Crotch
                ' Closures 1 and 2 get a plain line; every other value gets a tagged DrawCB line,
                ' plus a longer seam-allowance copy when SeamAll is positive.
                Select Case udtStyle.BClosure
                    Case 1, 2
                        AddLineBP(dpP0, dpP1)
                    Case Else
                        DrawCB(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = -gdBodyWidth
                            dpP1.Y = -(Crotch + udtSetting.SeamAll)
                            DrawCB(dpP0, dpP1)
                        End If
                End Select
                dpP0.X = (-(gdBodyWidth))
                dpP0.Y = (-Crotch)
                dpP1.X = (-(gdBodyWidth - BInseam))
                dpP1.Y = (-Crotch)
                ' Crotch line from the back centre to the back inseam.
                AddLineBP(dpP0, dpP1)
        End Select
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Front leg piece for non-maillot garments: draws the leg curve for styles 1 to 3 and then
    ''' always draws an extended centre front and the crotch line. Any other style value skips the
    ''' leg curve.
    ''' </summary>
    Friend Sub FrontLegCut(ByVal BWaistPt As Point2d,
                           ByVal CFront As Double,
                           ByVal FWaist As Double,
                           ByVal FHip As Double,
                           ByVal nHipDepth As Double,
                           ByVal FInseam As Double,
                           ByVal Crotch As Double)

        Select Case udtStyle.LeotardLegStyle
            ' The hip curve here ends exactly at nHipDepth with the control point 0.25 above it,
            ' while the maillot version stops 0.125 above hip depth.
            Case 1  'copr stock pattern
                'Front leg - center dart
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth)
                AddArcBP(BWaistPt, dpP1, dpP2)
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                dpP0.X = -FHip
                dpP0.Y = -(nHipDepth)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            Case 2  'leg front piece
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                ' Halfway is measured on the arc starting at BWaistPt, whereas the maillot version
                ' measures from (-FWaist, 0).
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = (-FInseam)
                dpP2.Y = (-Crotch)
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)
            Case 3
                'side leg: dart intersect with hip curve
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(nHipDepth - 0.125)
                ' Uses the same crotch-depth-minus-hip-depth offsets as the maillot style 3, so P0
                ' and P1 are 0.25 apart.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)

                AddArcBP(BWaistPt, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y - 0.05

                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = (-FInseam)
                dpP2.Y = (-Crotch)
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

        End Select

        ' Unlike the maillot routines, this centre front always goes through DrawCF, whatever the
        ' closure. It starts CFront + SeamAll above the waist and ends SeamAll below crotch level.
        dpP0.X = 0.0#
        dpP0.Y = CFront + udtSetting.SeamAll
        dpP1.X = 0.0#
        dpP1.Y = -(Crotch + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)
        dpP0.X = 0.0#
        dpP0.Y = -(Crotch)
        dpP1.X = -FInseam
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back counterpart of FrontLegCut: leg curve for styles 1 to 3, then a back centre from CBack
    ''' + SeamAll above the waist to SeamAll below the crotch, and the crotch line.
    ''' </summary>
    Friend Sub BackLegCut(ByVal BWaistPt As Point2d,
                          ByVal CBack As Double,
                          ByVal BWaist As Double,
                          ByVal BHip As Double,
                          ByVal nHipDepth As Double,
                          ByVal BInseam As Double,
                          ByVal Crotch As Double)
        'back leg
        Select Case udtStyle.LeotardLegStyle
            ' Same three-part curve as the maillot style 1, but the first arc ends at nHipDepth
            ' itself, so the second arc starts there.
            Case 1 'center dart leotard
                dpP1.X = (-(gdBodyWidth - BHip))
                dpP1.Y = (-(nHipDepth - 0.25))
                dpP2.X = (-(gdBodyWidth - BHip))
                dpP2.Y = (-nHipDepth)
                AddArcBP(BWaistPt, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -nHipDepth
                dpP1.X = (-(gdBodyWidth - (BHip - 2.0)))
                dpP1.Y = (-(nHipDepth + 1.75))
                dpP2.X = (-(gdBodyWidth - (BHip - 3.75)))
                dpP2.Y = (-(nHipDepth + 2.5))
                AddArcBP(dpP0, dpP1, dpP2)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                dpP0.X = (-(gdBodyWidth - (BHip - 3.75)))
                dpP0.Y = (-(nHipDepth + 2.5))
                dpP1.X = (-(gdBodyWidth - BInseam - 0.25))
                dpP1.Y = (-(Crotch - 0.25))
                dpP2.X = (-(gdBodyWidth - BInseam))
                dpP2.Y = (-(Crotch))
                AddArcBP(dpP0, dpP1, dpP2)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            Case 2 'no dart and larger side leg
                dpP1.X = (-(gdBodyWidth - BHip))
                dpP1.Y = (-(nHipDepth - 0.5))
                dpP2.X = (-(gdBodyWidth - BHip))
                dpP2.Y = (-(nHipDepth - 0.125))
                LegLength = LENGTHOFARC(BWaistPt, dpP1, dpP2)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(BWaistPt, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = (-(gdBodyWidth - BInseam))
                dpP0.Y = (0.0# - Crotch)
                ' As in the maillot back, P1 is overwritten here with the midpoint between the
                ' inseam point and P0 before the two lower arcs are drawn.
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = (-(gdBodyWidth - (BInseam + 0.125)))
                dpP1.Y = (-(Crotch - 0.25))
                dpP2.X = (-(gdBodyWidth - BInseam))
                dpP2.Y = (-(Crotch))
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
            ' Differs from style 2 in how P0 and P1 are found and in the 0.25 control offset
            ' before the inseam.
            Case 3 'no dart and larger side leg
                'side leg - dart intesect with hip curve
                dpP0.X = (-(gdBodyWidth - BWaist))
                dpP0.Y = 0.0#
                dpP1.X = (-(gdBodyWidth - BHip))
                dpP1.Y = (-(nHipDepth - 0.5))
                dpP2.X = (-(gdBodyWidth - BHip))
                dpP2.Y = (-(nHipDepth - 0.125))
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)

                AddArcBP(BWaistPt, P1, P0)
                dpP0.X = (-(gdBodyWidth - BInseam))
                dpP0.Y = (0.0# - Crotch)
                LocateMid(dpP0, P0, P1)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP1.X = (-(gdBodyWidth - (BInseam + 0.25)))
                dpP1.Y = (-(Crotch - 0.25))
                dpP2.X = (-(gdBodyWidth - BInseam))
                dpP2.Y = (-(Crotch))
                AddArcBP(P1, dpP1, dpP2)
                LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                gdBLegLength = LegLength + TempLegLength
        End Select
        ' Always drawn with DrawCB and tagged as a mirror line, regardless of udtStyle.BClosure.
        dpP0.X = -gdBodyWidth
        dpP0.Y = CBack + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = -(Crotch + udtSetting.SeamAll)
        DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0)
        dpP0.X = (-(gdBodyWidth))
        dpP0.Y = (-Crotch)
        dpP1.X = (-(gdBodyWidth - BInseam))
        dpP1.Y = (-Crotch)
        AddLineBP(dpP0, dpP1)
    End Sub
End Module
