' Draws the hemline-facing outlines for the front and back pieces into the active CAD drawing. It
' works from hip widths, centre-front and centre-back neck points, facing width, hem depth and
' seam settings held in shared globals. DrawFrontFacingHemline is the entry point: it branches on
' udtStyle.UClosure, draws centre-front and neck-edge lines, then calls a front hem-shape routine
' chosen by udtStyle.HemShape. The ForZipper routines and the straight back routine finish a
' separate piece on layer 214 or 215: outline, label, optional seams, then SeparatePieces. The
' plain front routines only add lines to whatever layer is current. All routines share the
' module-level points below as scratch, and each assigns every point it reads before drawing with
' it.
Option Strict Off
Option Explicit On

Module modNecklineFacingHemlines
' Module modNecklineFacingHemlines - CAMEO  Calculations For Hemline of Neckline Facing

    'Private variables for hemline facing calculation
    Private CfNeckPt, CbNeckPt As Point2d

    ''' <summary>
    ''' Front hem corners. Front X runs negative from centre front at X = 0, so the side point is at
    ''' -FHip and the centre-front point at 0.
    ''' </summary>
    Private FSideHem, CfHem As Point2d
    ''' <summary>
    ''' Back hem corners. Back X runs positive from CbNeckPt.X, so BSideHem sits at CbNeckPt.X +
    ''' BHip.
    ''' </summary>
    Private BSideHem, CbHem As Point2d

    ''' <summary>
    ''' Filled by GetExtensions only inside the closure branch of DrawFrontFacingHemline, where
    ''' FExtension is the X of the line drawn parallel to centre front.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Refreshed by GetHip at the start of every drawing routine, so no routine relies on a
    ''' previous call's hip values.
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Scratch endpoints reused for every line and arc. Each AddLineBP or AddArcBP is preceded by
    ''' fresh assignments, so the assign-then-draw order inside each block must be kept.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d

    ''' <summary>
    ''' Draws the lower front facing for a rounded hem. It draws a hem line at FrontFinLength from X
    ''' = -3 to the side, an inner edge at X = -FacingWidth from the neck down to FrontFinLength +
    ''' 3, a lower edge back to the side, and a side line closing the 3-unit band.
    ''' DrawFrontFacingHemline calls it for HemShape 6 after drawing the arc.
    ''' </summary>
    Friend Sub DrawRoundFrontHemShape(ByVal FrontFinLength As Double)
        GetCfNeckPoint(CfNeckPt)
        GetHip(FHip, BHip)

        FSideHem.X = -FHip
        ' The Y includes FrontHemDepth, but only FSideHem.X is read below; every Y in this routine
        ' comes from FrontFinLength.
        FSideHem.Y = FrontFinLength + udtSetting.FrontHemDepth

        ' X = -3 is where the arc drawn by DrawFrontFacingHemline for HemShape 6 ends, at (CfHem.X
        ' - 3, CfHem.Y), so the curve and this hem line meet.
        dpP0.X = -3
        dpP0.Y = FrontFinLength
        dpP1.X = FSideHem.X
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        Select Case udtStyle.FNeckline
            ' For these neckline codes the inner edge starts level with the neck point. Otherwise
            ' it starts FacingWidth less in Y: with CfNeckPt.Y = 10 and FacingWidth = 2 that is Y
            ' 10 versus Y 8.
            Case 11, 12, 34, 100 '01 SEP 08
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y
            Case Else
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
        End Select

        dpP1.X = -udtSetting.FacingWidth
        ' The same +3 band depth is used for the lower edge and the side line, so the three lines
        ' meet at (-FacingWidth, FrontFinLength + 3) and (FSideHem.X, FrontFinLength + 3).
        dpP1.Y = FrontFinLength + 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = FrontFinLength + 3
        dpP1.X = FSideHem.X
        dpP1.Y = FrontFinLength + 3
        AddLineBP(dpP0, dpP1)

        'Side Hem
        dpP0.X = FSideHem.X
        dpP0.Y = FrontFinLength
        dpP1.X = FSideHem.X
        dpP1.Y = FrontFinLength + 3
        AddLineBP(dpP0, dpP1)


    End Sub

    ''' <summary>
    ''' Builds the rounded front hemline facing as its own piece. It draws a 1-unit step at centre
    ''' front from Y + 3 to Y + 4 and across to -FacingWidth. An arc joins centre front to the hem
    ''' line at X = -3, and a 3-deep band runs out to the side. The piece is then labelled,
    ''' optionally seamed and separated.
    ''' </summary>
    Friend Sub DrawRoundFrontHemShapeForZipper(ByVal FrontFinLength As Double)
        ' Layer and colour are set before any geometry so the outline, text and seams land on
        ' layer 214, the layer later handed to AddSeams and SeparatePieces.
        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colFacingLowerFront)

        GetHip(FHip, BHip)
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + 3
        dpP1.X = CfHem.X
        dpP1.Y = CfHem.Y + 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = CfHem.X - udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + 4
        dpP1.X = CfHem.X
        dpP1.Y = CfHem.Y + 4
        AddLineBP(dpP0, dpP1)

        ' Drops from the step's outer corner at Y + 4 back to Y + 3, where the lower edge drawn
        ' below starts.
        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = FrontFinLength + 3
        dpP1.X = CfHem.X - udtSetting.FacingWidth
        dpP1.Y = CfHem.Y + 4
        AddLineBP(dpP0, dpP1)

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + 3
        dpP1.X = CfHem.X - 2.75
        dpP1.Y = CfHem.Y
        dpP2.X = CfHem.X - 3
        dpP2.Y = CfHem.Y
        ' Starts on centre front 3 below the hem line, passes (-2.75, hem) and ends at (-3, hem),
        ' which is the start of the hem line drawn next.
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + 3
        ' Marks the point where the arc leaves centre front.
        CircleMarking(dpP0)

        'Lining
        dpP0.X = -3
        dpP0.Y = FrontFinLength
        dpP1.X = FSideHem.X
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = FrontFinLength + 3
        dpP1.X = FSideHem.X
        dpP1.Y = FrontFinLength + 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHem.X
        dpP0.Y = FrontFinLength
        dpP1.X = FSideHem.X
        dpP1.Y = FrontFinLength + 3
        AddLineBP(dpP0, dpP1)

        'Deal with text
        dpP0.X = -3
        dpP0.Y = CfHem.Y + 2
        ' DrawText is passed only a point and a layer; the label is assigned to the global
        ' gsPieceName just before the call.
        gsPieceName = "Front Hemline Facing"
        DrawText(dpP0, 214)

        ' Seams are added only for a positive allowance; zero or negative skips them.
        If udtSetting.SeamAll > 0 Then
            AddSeams(214, colFacingLowerFront, True)
        End If

        'Separate Pieces

        Select Case udtStyle.FNeckline
            ' The point handed to SeparatePieces depends on the neckline code: (-6, -3) for these
            ' codes, otherwise (-6, udtMeas.Cf). Unlike the shape Select blocks, this list
            ' includes 35.
            Case 11, 12, 34, 35, 100 '01 SEP 08
                dpP0.X = -6.0#
                dpP0.Y = -3.0#
            Case Else
                dpP0.X = -6.0#
                dpP0.Y = udtMeas.Cf
        End Select

        SeparatePieces(214, dpP0)


    End Sub

    ''' <summary>
    ''' Draws a pointed hem whose peak sits at X = -BustPoint, FrontHemDepth less in Y than the hem
    ''' line. Lines run from the peak to the centre-front and side hem points. The facing edges form
    ''' a matching V down to (-BustPoint, FrontFinLength). DrawFrontFacingHemline calls it for
    ''' HemShape 4 in the closure branch.
    ''' </summary>
    Friend Sub DrawWeskitHemShape(ByVal FrontFinLength As Double)
        ' Front Facing Hemline

        GetCfNeckPoint(CfNeckPt)
        GetHip(FHip, BHip)
        FSideHem.X = -FHip

        FSideHem.Y = FrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' Example: BustPoint 9, FrontFinLength 20, FrontHemDepth 2 gives a peak at (-9, 18).
        dpP0.X = -udtMeas.BustPoint
        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth

        AddLineBP(dpP0, CfHem)

        dpP0.X = -udtMeas.BustPoint
        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth

        AddLineBP(dpP0, FSideHem)

        dpP0.X = FSideHem.X
        dpP0.Y = FrontFinLength + 3

        AddLineBP(FSideHem, dpP0)

        ' The inner edge's foot is FacingWidth below the hem line; it is joined to the V point by
        ' the last line of this routine.
        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        Select Case udtStyle.FNeckline
            ' Same neckline rule as DrawRoundFrontHemShape, but this list has 14 and lacks 35.
            Case 11, 12, 14, 34, 100 '01 SEP 08
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y
            Case Else
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
        End Select

        AddLineBP(dpP0, dpP1)


        ' The side's lower corner and the inner edge's foot both connect to (-BustPoint,
        ' FrontFinLength), giving the lower boundary a point under the hem's peak.
        dpP0.X = FSideHem.X
        dpP0.Y = FrontFinLength + 3
        dpP1.X = -udtMeas.BustPoint
        dpP1.Y = CfHem.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        dpP1.X = -udtMeas.BustPoint
        dpP1.Y = CfHem.Y

        AddLineBP(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Draws the same pointed hem and lower V as DrawWeskitHemShape. Centre front is closed by a
    ''' FacingWidth-long line down from CfHem and a line across to -FacingWidth, rather than an edge
    ''' up to the neck. The result is finished as a separate piece on layer 214.
    ''' </summary>
    Friend Sub DrawWeskitHemShapeForZipper(ByVal FrontFinLength As Double)

        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colFacingLowerFront)

        GetHip(FHip, BHip)

        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        AddLineBP(CfHem, dpP0)

        dpP0.X = -udtMeas.BustPoint
        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
        AddLineBP(dpP0, CfHem)

        dpP0.X = -udtMeas.BustPoint
        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
        AddLineBP(dpP0, FSideHem)

        dpP0.X = FSideHem.X
        dpP0.Y = FrontFinLength + 3

        AddLineBP(FSideHem, dpP0)

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfHem.Y + udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHem.X
        dpP0.Y = FrontFinLength + 3
        dpP1.X = -udtMeas.BustPoint
        dpP1.Y = CfHem.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        dpP1.X = -udtMeas.BustPoint
        dpP1.Y = CfHem.Y
        AddLineBP(dpP0, dpP1)

        'Deal with text
        dpP0.X = -3
        ' The label sits on the hem line rather than 2 below it as in the other front pieces.
        dpP0.Y = CfHem.Y
        gsPieceName = "Front Hemline Facing"
        DrawText(dpP0, 214)

        If udtSetting.SeamAll > 0 Then
            AddSeams(214, colFacingLowerFront, True)
        End If

        'Separate Pieces

        Select Case udtStyle.FNeckline
            Case 11, 12, 34, 35, 100 '01 SEP 08
                dpP0.X = -6.0#
                dpP0.Y = -3.0#
            Case Else
                dpP0.X = -6.0#
                dpP0.Y = udtMeas.Cf
        End Select

        SeparatePieces(214, dpP0)


    End Sub

    ''' <summary>
    ''' Draws a slanted hem from the centre-front hem point to a side point dropped by
    ''' FrontHemDepth. For example, FrontFinLength 20, depth 1.5 and FHip 9 give a line from (0, 20)
    ''' to (-9, 21.5). It adds a 3-unit side line and an inner edge at -FacingWidth up to the neck.
    ''' </summary>
    Friend Sub DrawVFrontHemShape(ByVal FrontFinLength As Double)
        GetCfNeckPoint(CfNeckPt)
        GetHip(FHip, BHip)

        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength + udtSetting.FrontHemDepth
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y
        AddLineBP(FSideHem, dpP0)

        dpP0.X = FSideHem.X
        dpP0.Y = FSideHem.Y + 3

        AddLineBP(FSideHem, dpP0)

        dpP0.X = -udtSetting.FacingWidth
        ' At the inner edge the band bottom is 4 below the hem line, while at the side it is 3
        ' below the dropped side point; the line drawn last joins these two.
        dpP0.Y = CfHem.Y + 4

        Select Case udtStyle.FNeckline
            ' Same neckline codes as DrawWeskitHemShape.
            Case 11, 12, 14, 34, 100 '01 SEP 08
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y
            Case Else
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
        End Select

        AddLineBP(dpP0, dpP1)

        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + 4
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y + 3
        AddLineBP(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Draws the slanted hem of DrawVFrontHemShape as a separate 3-deep band. The lower edge is the
    ''' hem line offset by 3 at both ends, closed by the centre-front and side lines.
    ''' DrawFrontFacingHemline calls it for HemShape 3 or 8 outside the closure branch.
    ''' </summary>
    Friend Sub DrawVFrontHemShapeForZipper(ByVal FrontFinLength As Double)

        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colFacingLowerFront)

        GetHip(FHip, BHip)

        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength + udtSetting.FrontHemDepth
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + 3
        AddLineBP(CfHem, dpP0)

        AddLineBP(FSideHem, CfHem)

        dpP0.X = FSideHem.X
        dpP0.Y = FSideHem.Y + 3

        AddLineBP(FSideHem, dpP0)

        'Lining
        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + 3
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y + 3
        AddLineBP(dpP0, dpP1)

        'Deal with text
        dpP0.X = -3
        dpP0.Y = CfHem.Y + 2
        gsPieceName = "Front Hemline Facing"
        DrawText(dpP0, 214)

        If udtSetting.SeamAll > 0 Then
            AddSeams(214, colFacingLowerFront, True)
        End If

        'Separate Pieces

        Select Case udtStyle.FNeckline
            Case 11, 12, 34, 35, 100 '01 SEP 08
                dpP0.X = -6.0#
                dpP0.Y = -3.0#
            Case Else
                ' In the default case this routine places the piece at X = 0, where the other
                ' front ForZipper routines use -6.
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf
        End Select

        SeparatePieces(214, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a level hem from side to centre front, a side line FacingWidth deep, and a lower edge
    ''' from (-FacingWidth, FrontFinLength + FacingWidth) to the side. That start point is where the
    ''' inner edge drawn by DrawFrontFacingHemline for HemShape 7 ends.
    ''' </summary>
    Friend Sub DrawStraightFrontHemFacing(ByVal FrontFinLength As Double)
        GetHip(FHip, BHip) 'HIP
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        AddLineBP(FSideHem, CfHem)

        dpP0.X = FSideHem.X
        dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
        AddLineBP(FSideHem, dpP0)


        dpP0.X = CfHem.X - udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y + udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Level-hem separate piece: a 3-deep band from side to centre front, with a hemline drawn
    ''' along centre front, then label, optional seams and separation on layer 214.
    ''' </summary>
    Friend Sub DrawStraightFrontHemShapeForZipper(ByVal FrontFinLength As Double)

        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colFacingLowerFront)
        GetHip(FHip, BHip) 'HIP
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        dpP0.X = CfHem.X
        ' The hemline extends past the band by SeamAll at each end. With FrontFinLength 20 and
        ' SeamAll 0.5 it runs from Y 23.5 to Y 19.5.
        dpP0.Y = CfHem.Y + 3 + udtSetting.SeamAll
        dpP1.X = CfHem.X
        dpP1.Y = FrontFinLength - udtSetting.SeamAll
        DrawHemline(dpP0, dpP1)

        AddLineBP(FSideHem, CfHem)

        dpP0.X = FSideHem.X
        dpP0.Y = FSideHem.Y + 3

        AddLineBP(FSideHem, dpP0)

        'Lining
        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y + 3
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y + 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = -3
        dpP0.Y = CfHem.Y + 2
        gsPieceName = "Front Hemline Facing"
        DrawText(dpP0, 214)

        If udtSetting.SeamAll > 0 Then
            AddSeams(214, colFacingLowerFront, True)
        End If

        Select Case udtStyle.FNeckline
            ' Placement for SeparatePieces: (-6, -3) for these neckline codes, otherwise (3, 3).
            Case 11, 12, 34, 35, 100 '01 SEP 08
                dpP0.X = -6
                dpP0.Y = -3
            Case Else
                dpP0.X = 3
                dpP0.Y = 3
        End Select

        SeparatePieces(214, dpP0)

    End Sub

    ''' <summary>
    ''' Inside this routine CfNeckPt is the parameter, which hides the module field of the same
    ''' name; the hem-shape routines it calls fetch their own neck point into the module field.
    ''' </summary>
    Friend Sub DrawFrontFacingHemline(ByVal CfNeckPt As Point2d, ByVal FacingFinLength As Double)

        'Front Facing Hemline
        GetHip(FHip, BHip)
        FSideHem.X = -FHip 'HIP
        FSideHem.Y = FacingFinLength
        CfHem.X = 0
        CfHem.Y = FacingFinLength

        ' Closures 1, 2 and 17 take the branch that draws centre front plus an extension line and
        ' calls the plain front shapes. Every other value takes the neck-edge branch, which calls
        ' the ForZipper routines.
        Select Case udtStyle.UClosure
            Case 1, 2, 17
                GetExtensions(FExtension, BExtension) 'EXTENSIONS
                'Draw hem shape first
                Select Case udtStyle.HemShape 'HEM SHAPE
                    ' HemShape 3 draws centre front and the extension line from neck to hem, then
                    ' the slanted hem shape.
                    Case 3
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = 0
                        dpP1.Y = FacingFinLength
                        DrawCF(dpP0, dpP1) 'CF
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = FacingFinLength
                        AddLineBP(dpP0, dpP1)
                        ' With closure 17 the bottom line between centre front and the extension
                        ' is not drawn, for shapes 3 and 4.
                        If udtStyle.UClosure <> 17 Then
                            dpP0.X = 0
                            dpP0.Y = FacingFinLength
                            dpP1.X = FExtension
                            dpP1.Y = FacingFinLength
                            AddLineBP(dpP0, dpP1)
                        End If
                        DrawVFrontHemShape(FacingFinLength)

                    Case 4
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = 0
                        dpP1.Y = FacingFinLength
                        DrawCF(dpP0, dpP1) 'CF
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = FacingFinLength
                        AddLineBP(dpP0, dpP1)
                        If udtStyle.UClosure <> 17 Then
                            dpP0.X = 0
                            dpP0.Y = FacingFinLength
                            dpP1.X = FExtension
                            dpP1.Y = FacingFinLength
                            AddLineBP(dpP0, dpP1)
                        End If
                        DrawWeskitHemShape(FacingFinLength)

                    Case 6
                        ' HemShape 6 draws no centre-front line. The extension line runs from 3
                        ' below the hem up to the neck, and the arc curves from its foot to (-3,
                        ' hem), where DrawRoundFrontHemShape's hem line begins.
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = CfHem.X - 2.75
                        dpP1.Y = CfHem.Y
                        dpP2.X = CfHem.X - 3
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)

                        DrawRoundFrontHemShape(FacingFinLength)

                    Case 7
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = 0
                        dpP1.Y = FacingFinLength
                        DrawCF(dpP0, dpP1) 'CF
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = FacingFinLength
                        dpP1.X = FExtension
                        dpP1.Y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                        ' For neckline 35 the inner edge starts FacingWidth less in Y than the
                        ' neck point; for all others it starts at the neck point. It runs down to
                        ' FrontFinLength + FacingWidth.
                        If udtStyle.FNeckline = 35 Then
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FacingFinLength + udtSetting.FacingWidth
                            AddLineBP(dpP0, dpP1)
                        Else
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FacingFinLength + udtSetting.FacingWidth
                            AddLineBP(dpP0, dpP1)
                        End If

                        DrawStraightFrontHemFacing(FacingFinLength)

                    Case Else
                        'draw CF and up to H
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = 0
                        dpP1.Y = FacingFinLength
                        DrawCF(dpP0, dpP1) 'CF
                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = FacingFinLength
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = FacingFinLength
                        dpP1.X = -udtSetting.FacingWidth
                        dpP1.Y = FacingFinLength
                        AddLineBP(dpP0, dpP1)
                        If udtStyle.FNeckline = 35 Then
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FacingFinLength
                            AddLineBP(dpP0, dpP1)
                        Else
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = FacingFinLength
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = CfNeckPt.Y
                            AddLineBP(dpP0, dpP1)
                        End If
                End Select

                '***************************************************************************************************************
            Case Else
                'NO CLOSURE
                dpP0.X = 0
                ' Draws the top of the facing at the neck: a FacingWidth-long segment on centre
                ' front, a line across to -FacingWidth, and an inner vertical segment back to the
                ' neck.
                dpP0.Y = CfNeckPt.Y
                dpP1.X = 0
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                Select Case udtStyle.UClosure
                    ' Closures 0 and 5 draw the centre-front segment through DrawMarkings; other
                    ' closures draw it as a plain line.
                    Case 0, 5
                        DrawMarkings(dpP0, dpP1)
                    Case Else
                        AddLineBP(dpP0, dpP1)
                End Select

                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)

                ' Neckline 35 leaves out the inner vertical segment.
                If udtStyle.FNeckline <> 35 Then
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(dpP0, dpP1)
                End If

                ' Selects the separate lower piece. HemShape values other than 3, 4, 6, 7 and 8
                ' draw no lower piece, leaving only the neck segments.
                Select Case udtStyle.HemShape
                    Case 4
                        DrawWeskitHemShapeForZipper(FacingFinLength)
                    Case 7
                        DrawStraightFrontHemShapeForZipper(FacingFinLength)

                    Case 3, 8
                        DrawVFrontHemShapeForZipper(FacingFinLength)
                    Case 6
                        DrawRoundFrontHemShapeForZipper(FacingFinLength)
                End Select
        End Select

    End Sub


    '****************************************************************************************************************************************
    ' I->O DRAW Back HEMLINE FACING
    '****************************************************************************************************************************************
    Friend Sub DrawVBackHemShape(ByVal FacingFinLength As Double)

        ' Draws the slanted back hem on layer 139, using FrontHemDepth for the back side drop as
        ' well. It finishes by switching to layer 129 with colFacingFront, so anything drawn after
        ' this call goes there.
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        GetCbNeckPoint(CbNeckPt)
        GetHip(FHip, BHip)
        BSideHem.X = CbNeckPt.X + BHip
        BSideHem.Y = FacingFinLength
        CbHem.X = CbNeckPt.X
        CbHem.Y = FacingFinLength

        ' The side point is set at the hem first and then dropped. For example, FacingFinLength 20
        ' and depth 1.5 give BSideHem.Y = 21.5, while CbHem stays at 20.
        BSideHem.Y = BSideHem.Y + udtSetting.FrontHemDepth
        AddLineBP(BSideHem, CbHem)

        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 3
        AddLineBP(BSideHem, dpP0)

        ' The inner edge at CbHem.X + FacingWidth runs from 4 below the hem up to FacingWidth less
        ' in Y than the back neck point. The next line joins its foot to the side's lower corner.
        dpP0.X = CbHem.X + udtSetting.FacingWidth
        dpP0.Y = CbHem.Y + 4
        dpP1.X = CbHem.X + udtSetting.FacingWidth
        dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbHem.X + udtSetting.FacingWidth
        dpP0.Y = CbHem.Y + 4
        dpP1.X = BSideHem.X
        dpP1.Y = BSideHem.Y + 3
        AddLineBP(dpP0, dpP1)

        ' Restores the layer and colour so callers continue drawing on the front facing layer.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub

    ''' <summary>
    ''' Draws the slanted back hem as a separate 3-deep band on layer 215: centre-back line, hem
    ''' line, side line and a lower edge offset by 3 at both ends. It then labels, optionally seams
    ''' and separates the piece.
    ''' </summary>
    Friend Sub DrawVBackHemShapeForZipper(ByVal FacingFinLength As Double)

        gActiveCAD.SetLayer(-1, 215)
        gActiveCAD.SetColor(-1, colFacingLowerBack)
        GetCbNeckPoint(CbNeckPt)
        GetHip(FHip, BHip)
        BSideHem.X = CbNeckPt.X + BHip
        BSideHem.Y = FacingFinLength
        CbHem.X = CbNeckPt.X
        CbHem.Y = FacingFinLength
        BSideHem.Y = BSideHem.Y + udtSetting.FrontHemDepth
        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y + 3
        AddLineBP(CbHem, dpP0)

        AddLineBP(BSideHem, CbHem)

        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 3

        AddLineBP(BSideHem, dpP0)

        'Lining
        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y + 3
        dpP1.X = BSideHem.X
        dpP1.Y = BSideHem.Y + 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbHem.X + 3
        dpP0.Y = CbHem.Y + 3
        gsPieceName = "Back Hemline Facing"
        DrawText(dpP0, 215)

        If udtSetting.SeamAll > 0 Then
            AddSeams(215, colFacingLowerBack, True)
        End If

        ' Places the piece at (0, udtMeas.Cb / 3); for example, Cb 18 gives (0, 6).
        dpP0.X = 0
        dpP0.Y = udtMeas.Cb / 3
        SeparatePieces(215, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a level back hem band, 3 deep, on layer 215, with a hemline along centre back that
    ''' overshoots each end by SeamAll. It then labels, optionally seams and separates the piece.
    ''' </summary>
    Friend Sub DrawStraightBackHemShape(ByVal FacingFinLength As Double)

        gActiveCAD.SetLayer(-1, 215)
        gActiveCAD.SetColor(-1, colFacingLowerBack)
        GetCbNeckPoint(CbNeckPt)
        GetHip(FHip, BHip)
        BSideHem.X = CbNeckPt.X + BHip
        BSideHem.Y = FacingFinLength
        CbHem.X = CbNeckPt.X
        CbHem.Y = FacingFinLength

        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y + 3 + udtSetting.SeamAll
        dpP1.X = CbNeckPt.X
        dpP1.Y = FacingFinLength - udtSetting.SeamAll
        DrawHemline(dpP0, dpP1)

        AddLineBP(BSideHem, CbHem)

        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 3

        AddLineBP(BSideHem, dpP0)

        'Lining
        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y + 3
        dpP1.X = BSideHem.X
        dpP1.Y = BSideHem.Y + 3
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbHem.X + 3
        dpP0.Y = CbHem.Y + 2
        gsPieceName = "Back Hemline Facing"
        DrawText(dpP0, 215)

        If udtSetting.SeamAll > 0 Then
            AddSeams(215, colFacingLowerBack, True)
        End If

        ' Back closure 3 places the piece at (-15, 0); any other closure uses (-3, Cb / 3).
        If udtStyle.BClosure = 3 Then
            dpP0.X = -15
            dpP0.Y = 0
        Else
            dpP0.X = -3
            dpP0.Y = udtMeas.Cb / 3
        End If
        SeparatePieces(215, dpP0)

    End Sub

End Module
