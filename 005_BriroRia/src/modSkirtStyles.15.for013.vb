' modSkirtStyles routines of modSkirtStyles.15.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On
Imports System.Reflection

Partial Module modSkirtStyles

    ''' <summary>
    ''' Builds a side-panel skirt as three pattern pieces: a front, a back and a separate side
    ''' panel. The front and back routines each fetch the shared skirt dimensions and shift their
    ''' side waist, hip and hem points by half the panel width. They then draw the waistline, centre
    ''' seam, side seam, hem, seam allowances and label, on layer 108 for the front and 112 for the
    ''' back. The back routine ends by drawing the panel on layer 113 through SkirtSidePanel. That
    ''' panel reads dFSideseamLength and FSideHem, which only the front routine sets here, so
    ''' SidePanelSkirtFront must run before SidePanelSkirtBack.
    ''' </summary>
    Friend Sub SidePanelSkirtFront()

        Try

            'set layer and color
            Call gActiveCAD.SetLayer(-1, 108)
            Call gActiveCAD.SetColor(-1, colLFront)

            'get the dimensions
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'calculate the front hemline shapes
            Call modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' The three front side points move by half the panel width in +X, and the back routine
            ' moves its points the same amount in −X. With a 2-inch panel, a FSideHip.X of 9
            ' becomes 10 here.
            FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
            FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
            FSideHem.X = FSideHem.X + (udtSetting.PantPanelWidth / 2)

            'set side hip midpoint
            FMidHip.X = FSideHip.X
            ' The mid point lies on the same vertical as the side hip, 0.25 higher, and is the
            ' middle point of the curved side waist drawn below.
            FMidHip.Y = FSideHip.Y + 0.25

            'draw center front waistline
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            'draw seams
            Call SkirtFrontSeams(CfWaistPt, CfHem)
            ' Whatever either waist branch left in gdFWaistLength, the value kept is the waist
            ' line length plus half the panel width, e.g. 8 for a 7-inch line and a 2-inch panel.
            ' It is measured after SkirtFrontSeams, which takes CfWaistPt ByRef and may raise it
            ' for some waistbands.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist) + (udtSetting.PantPanelWidth / 2)

            'draw side waist
            Select Case udtStyle.WaistFit
                ' WaistFit 3 joins side waist to hip with a straight line; every other fit uses an
                ' arc through FMidHip, and the matching length starts the side seam total.
                Case 3
                    Call AddLineBP(FSideWaist, FSideHip)
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            End Select

            'draws side hip
            Call FilledRectangleMarking(FSideHip)

            'draw side seams
            If udtStyle.SsBoxPleat = True Then
                Call DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
                ' Without the box pleat the hip-to-hem length is added, so a 7-inch curve and a
                ' 15-inch line give dFSideseamLength 22. With the pleat only the waist-to-hip part
                ' is kept.
                dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, FSideHem)
            End If

            'draws hemline
            Call SkirtFrontHemShapes(CfHem, FSideHem)

            'add seams
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            'add text
            dpP0.X = -2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)

            'add front leg slit/box pleat
            If udtStyle.FKickPleat = True Then Call DrawFrontKickPleat(0)

        Catch ex As Exception
            ' An exception while drawing the front is reported with this method's name and not
            ' rethrown, so the caller carries on. The back routine has no such handler.
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    Friend Sub SidePanelSkirtBack()

        'set layer and color
        Call gActiveCAD.SetLayer(-1, 112)
        Call gActiveCAD.SetColor(-1, colLBack)

        'get the dimensions
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        'calculate the back hemline shapes
        Call modSkirtHemlineShapes.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
        BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
        BSideHem.X = BSideHem.X - (udtSetting.PantPanelWidth / 2)

        'set side hip midpoint
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        'draw center back waistline
        Select Case udtStyle.LWaist
            Case 3, 10
                Call modWaistCasings.DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                Call AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'draw seams
        Call SkirtBackSeams(CbWaistPt, CbHem)
        ' As on the front, the back waist length is taken after SkirtBackSeams and includes half
        ' the panel width.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + (udtSetting.PantPanelWidth / 2)

        'draw side waist
        Select Case udtStyle.WaistFit
            Case 3
                Call AddLineBP(BSideWaist, BSideHip)
                dBSideseamLength = LINELENGTH(BSideWaist, BSideHip)
            Case Else
                Call AddArcBP(BSideWaist, BMidHip, BSideHip)
                dBSideseamLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHip)
        End Select

        'draw side hip
        If udtStyle.SsBoxPleat = True Then
            Call DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
            dBSideseamLength = dBSideseamLength + LINELENGTH(BSideHip, BSideHem)
        End If
        ' The hip marker is placed after the side seam here, the reverse of the front's order; it
        ' marks the already shifted BSideHip.
        Call FilledRectangleMarking(BSideHip)

        'draws hemline
        Call SkirtBackHemShapes(CbHem, BSideHem)

        'add seams
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

        'add box/kick pleat
        If udtStyle.BKickPleat = True Then Call DrawBackKickPleat(0)

        'add text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(112, dpP0)


        ' The panel is drawn from the front's side hip and hem, after the back piece is finished
        ' and separated.
        Call SkirtSidePanel(FSideHip, FSideHem)

    End Sub

    ''' <summary>
    ''' Draws the panel as a rectangle PantPanelWidth wide, with its right edge at FSideHip.X, its
    ''' top at Y = dFSideseamLength and its bottom at FSideHem.Y, e.g. top at Y 22 for a 22-inch
    ''' front side seam.
    ''' </summary>
    Friend Sub SkirtSidePanel(ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d)

        'draw front side panel extension
        Call gActiveCAD.SetLayer(-1, 113)
        Call gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = dFSideseamLength
        Select Case udtStyle.LWaist
            Case 3, 10
                ' For casing waists, garment type 3 with ULength 3 uses the empire panel top.
                ' Every other case draws the back casing from this top edge, using the
                ' module-level BSideHip that the back routine has already shifted.
                Select Case giGarmentType
                    Case 3
                        If (udtStyle.ULength = 3) Then
                            Call EmpireSidePanel(dpP0, dpP0, dpP1)
                        Else
                            Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                        End If
                    Case Else
                        Call DrawSkirtBackCasing(dpP0, dpP1, BSideHip)
                End Select
            Case Else
                Call AddLineBP(dpP1, dpP0)
        End Select


        Call gActiveCAD.SetLayer(-1, 113)
        Call gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHem.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = FSideHem.Y
        ' HemShape 1 gets the shaped hemline routine; all other shapes get a straight line.
        If udtStyle.HemShape <> 1 Then
            Call AddLineBP(dpP0, dpP1)
        Else
            Call DrawHemline(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(113, colLSBack, True)
            If (udtStyleText.HemShape = "Straight") Then
                ' With seams on and a straight hem by name, a hem box is added. It has two
                ' verticals SeamAll outside each panel edge, running HemWidth below the hem, and a
                ' line joining their lower ends. With FSideHip.X 10, a 2-inch panel and SeamAll
                ' 0.5, the verticals sit at X 7.5 and 10.5.
                dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FSideHip.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHip.X + udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FSideHip.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
                dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)

            End If
        End If

        'add text
        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
        dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        Call modText.DrawText(dpP0, 113)

        dpP0.X = -(udtSetting.PantPanelWidth)
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(113, dpP0)

    End Sub

End Module
