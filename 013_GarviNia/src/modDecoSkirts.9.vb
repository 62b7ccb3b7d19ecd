Imports System.Math
Imports GarviNia.modLIBGlobals
Imports GarviNia.modStructures
Imports GarviNia.modCalc
Imports GarviNia.modMarkings
Imports GarviNia.modText
Imports GarviNia.modBlocks
Imports GarviNia.modFileUtil
Imports GarviNia.modFunctionCalls
Imports GarviNia.modErrorCodes
Imports GarviNia.modLayerConstants
Imports GarviNia.modDrawHemAllowances

Partial Module modDecoSkirts

#Region "Flared Skirt - Front and Back"


    ''' <summary>
    ''' These points are module-level and are shared by the front and back routines. Each routine
    ''' refills them through GetSkirtDimensions and the hemline calculation before it draws.
    ''' </summary>
    Dim FSideWaist As Point2d

    ''------------------------------------------------------------------------------------
    ''
    ''
    ''   Front of Skirt  *  Seams on all sides  *  Hem Allowance on all sides
    ''
    ''
    ''------------------------------------------------------------------------------------
    Friend Sub DecoFlaredDartedSkirtFront()
        ''
        ''   Cameo Clothing Design Software
        ''
        ''   # 25 Monroe Skirt Pattern
        ''
        ''   Waist Casing  * Three Front Darts 
        ''   Straight Hip * Flared Hem - Dart goes to hip
        ''   Seams on all sides * Hem Allowance on all Side Seams
        ''
        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            ' This must run first. Every later point is derived from the waist, hip and dart
            ' values it returns.
            modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, _
                BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            ' Get dart coordinates 
            modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            '-------------------------------------------------------------------------------
            '   Find all points for the hem on the right side of the front skirt...

            '   Bottom of skirt at front center  
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'Seam before dart manipulation
            SkirtFrontSeams(CfWaistPt, CfHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y
            ' Only the FlareDepth = 0 branch keeps this angle. Every other branch recomputes it
            ' from its own pivot.
            dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)

            ' Zero is tested before the comparisons with HipDepth, so a zero flare depth never
            ' reaches the "less than" branch.
            If udtSetting.FlareDepth = 0 Then
                'There should always be a vertical sideseam to the waist during any 
                'manipulation of the dart
                CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, _
                FSideHem, FWaist, DartPt1, RDart1, LDart1)
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                AddLineBP(FSideHip, FSideHem)
                FilledRectangleMarking(FSideHip)


            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                'FlareDepth less than the top of the hip pivot is
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' The pivot is FlareDepth along the waist-to-hip curve. Above it the side seam
                ' stays a straight line from the waist.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, _
                    FSidePivot)
                AddLineBP(FSideWaist, FSidePivot)
                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(FSidePivot, dpP1)
                ' The front swings by -dAngle and the back by +dAngle. Keep the signs opposite so
                ' the two pieces mirror each other.
                LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)
                LegLength = LINELENGTH(FSideWaist, FSidePivot)
                ' Refitting the hem point makes pivot-to-hem equal to FinLength - SsDrop -
                ' LegLength, so the whole side seam totals FinLength - SsDrop. For example, 24 -
                ' 0.5 - 5 = 18.5 below a pivot 5 down.
                Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, _
                    FSideHem)
                AddLineBP(FSidePivot, FSideHem)
                ' The hip mark moves onto the flared line, HipDepth - LegLength below the pivot,
                ' so it stays HipDepth along the seam from the waist. For example, 8 - 5 = 3 below
                ' the pivot.
                Locate(FSidePivot, FSideHem, udtSetting.HipDepth - LegLength, FSideHip)
                FilledRectangleMarking(FSideHip)

                'FlareDepth is at the top of the hip
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                FSidePivot.X = FSideHip.X
                FSidePivot.Y = FSideHip.Y
                AddArcBP(FSideWaist, FMidHip, FSideHip)
                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(FSidePivot, dpP1)
                LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)
                ' The pivot is the hip point here, so the straight waist-to-hip distance stands in
                ' for the length above the pivot.
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - _
                    LegLength, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
                FilledRectangleMarking(FSideHip)

                'FlareDepth is greater than the hip pivot 
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                ' Past the hip, the pivot sits FlareDepth - HipDepth down the straight hip-to-hem
                ' line. For example, 10 - 8 = 2 below the hip.
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, _
                    FSidePivot)
                AddLineBP(FSideHip, FSidePivot)
                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(FSidePivot, dpP1)
                LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' The length above the pivot is the waist-to-hip curve plus the straight run to
                ' the pivot. It is measured along the seam so the finished length still equals
                ' FinLength - SsDrop.
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip) + LINELENGTH(FSideHip, _
                    FSidePivot)
                Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - _
                    LegLength, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
                FilledRectangleMarking(FSideHip)

            End If
            'End of waist down to the hem manipulation
            '-------------------------------------------------------------------------------

            ' Waist Left

            '   Left Waist  start with the dart marking
            ' The hem shape is flared to hip depth
            If udtSetting.FlareDepth = 0 Then
                ' Used as the middle point of the waist curve, 0.25 to the side of the center
                ' front at waist level.
                dpP1.X = -0.25
                dpP1.Y = CfWaistPt.Y

                If udtStyle.lWaist = Enum_WaistStyle.FacedWaist Then
                    ' This lowers the stored waist points themselves. The grainline, label and
                    ' facing placed after this all use the lowered waist.
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                    FSideWaist.Y = CfWaistPt.Y
                    dpP1.Y = CfWaistPt.Y
                    DrawMarkings(CfWaistPt, FSideWaist)
                Else
                    AddArcBP(CfWaistPt, dpP1, FSideWaist)
                End If

                ' This is stored globally for both waist styles, including the faced waist where
                ' the curve is not drawn.
                gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)

            Else
                'if the waist is not casing and the waist is straight I need the dimensions of the waistline dart for the facing
                   Select Case udtStyle.lWaist
                    Case Enum_WaistStyle.ElasticCasingOutside, Enum_WaistStyle.SewInCasingClosed, _
                        Enum_WaistStyle.SewInCasingOpenEdges, Enum_WaistStyle.MockFlySewInCasing
                        DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                    Case Enum_WaistStyle.ElasticStandard
                        modCalcSkirtDarts.DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, _
                            DartPt1, RDart2, LDart2, DartPt2)
                    Case Else
                        If udtStyle.NumFWaistDarts = 1 Then
                            modCalcSkirtDarts.DrawOneFrontSkirtDart()
                        ElseIf udtStyle.NumFWaistDarts = 2 Then
                            modCalcSkirtDarts.DrawTwoFrontSkirtDarts()
                        ElseIf udtStyle.NumFWaistDarts = 3 Then
                            modCalcSkirtDarts.DrawThreeFrontSkirtDarts()
                        End If

                End Select

            End If

            ' The grainline runs from 2 below the waist to Y = 2, halfway across the hip width.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X / 2
            dpP0.Y = FSideHip.Y + 3
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHip.Y - 5

            ' The front bias is drawn at -45 degrees and the back at +45, matching the mirrored
            ' pieces.
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            ' Wrap shapes 2 to 5 get a plain arc and shape 1 gets the hemline curve. Any other
            ' value draws no hem here, yet the hemline length below is still stored.
            Select Case udtStyle.SkirtWrapShape
                'curving wrap
                Case 2, 3, 4, 5
                    AddArcBP(FSideHem, dpP1, CfHem)
                Case 1
                    DrawHemlineCurve(FSideHem, dpP1, CfHem)

            End Select
            ' The stored hemline length includes the extension held in gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            'have to go around the waist 
            If udtStyle.lWaist = Enum_WaistStyle.FacedWaist Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                ' LeftBot is WaistbandWidth down the side curve and marks where the facing ends at
                ' the side seam.
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                modWaistlineFacings.DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, _
                RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)

            End If

            ' With SeamAll at zero, neither the hem allowance nor the seam allowances are drawn.
            If udtSetting.SeamAll > 0 Then
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                ' Piece number 108 ties together this piece's seams, its label and its later
                ' separation.
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' Errors are reported and swallowed, so the caller carries on with whatever was
            ' already drawn.
            Dim sThisRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sThisRoutine, ex)
        End Try

    End Sub
    ''------------------------------------------------------------------------------------
    ''
    ''
    ''   Back of Skirt  *  Seams on all sides  *  Hem Allowance on all sides
    ''
    ''----------------------------------------------------------------------------
    ''----------------------------------------
    Friend Sub DecoFlaredDartedSkirtBack()
        ''
        ''   Cameo Clothing Design Software
        ''
        ''   # 25 Monroe Skirt Pattern
        ''
        ''   Waist Casing  * Three Back Darts 
        ''   Straight Hip * Flared Hem - Dart goes to hip
        ''   Seams on all sides * Hem Allowance on all Side Seams
        ''


        GetLayer(iLayerNum, colLayerColor, 2)
        '-------------------------

        modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, _
           BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' Get dart coordinates 
        modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        '------------------------------------------
        ' The Flare and hem positions is independant of the dart placement
        ' The left hem is manipulated according the Flare settings

        '   Bottom of skirt at back center  
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        'this is the straight sideseam before any manipulation of the form/dart
        SkirtBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y
        ' The back dart point is forced to hip depth below the center back waist before the flared
        ' side seam uses it.
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

        '--------------------------------------------------
        '   Find all points for the hem on the left side of the back 
        '   The left hem is the manipulated side of the skirt and follows the dart
        '   postion as it is adjusted
        If udtSetting.FlareDepth = 0 Then
            'There should always be one sideseam to the waist during any manipulation of the dart
            CalcBackFlaredSideseam(CbWaistPt, BSideWaist, BSideHip, BMidHip, BSideHem, BWaist, _
                        DartPt1, RDart1, LDart1)
            ' In the FlareDepth = 0 case the side seam runs straight from the hip to the hem, with
            ' no flare angle applied.
            AddArcBP(BSideWaist, BMidHip, BSideHip)
            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BSidePivot)
            AddLineBP(BSideWaist, BSidePivot)
            dpP1.X = BSidePivot.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSidePivot, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(BSidePivot, dpP1)
            LinePt(BSidePivot, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, BSidePivot)
            Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
            Locate(BSidePivot, BSideHem, udtSetting.HipDepth - LegLength, dpP0)
            FilledRectangleMarking(dpP0)

            'FlareDepth is at the top of the hip
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BSidePivot)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, BMidHip, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

            'FlareDepth is greater than the hip pivot 
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BSidePivot)
            AddLineBP(BSideHip, BSidePivot)
            dpP1.X = BSidePivot.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSidePivot, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(BSidePivot, dpP1)
            LinePt(BSidePivot, dpP1, LegLength, dAngle, BSideHem)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LegLength = LENGTHOFARC(BSideWaist, dpP1, BSideHip) + LINELENGTH(BSideHip, BSidePivot)
            Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
            FilledRectangleMarking(BSideHip)

        End If
        'End of waist down to the hem manipulation
        '-------------------------------------------------------------------------------

        '------------------------------
        ' Waist Left

        '   Left Waist  start with the dart marking
        ' The hem shape is flared to hip depth
        If udtSetting.FlareDepth = 0 Then
            ' The middle point of the back waist curve sits 0.25 from the center back.
            dpP1.X = CbWaistPt.X + 0.25
            dpP1.Y = CbWaistPt.Y
            If udtStyle.lWaist = Enum_WaistStyle.FacedWaist Then
                BSideWaist.Y = CbWaistPt.Y
                DrawMarkings(CbWaistPt, BSideWaist)
            Else
                AddArcBP(CbWaistPt, dpP1, BSideWaist)
            End If
            gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
        Else
            'if the waist is not casing and the waist is straight I need the dimensions of the waistline dart for the facing
            Select Case udtStyle.lWaist
                Case Enum_WaistStyle.ElasticCasingOutside, Enum_WaistStyle.SewInCasingClosed, Enum_WaistStyle.SewInCasingOpenEdges, _
                    Enum_WaistStyle.MockFlySewInCasing
                    DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

                Case Enum_WaistStyle.ElasticStandard
                    modCalcSkirtDarts.DrawElasticBackSkirtDarts(BSideWaist)

                Case Else
                    Select Case udtStyle.NumBWaistDarts
                        Case 1 : modCalcSkirtDarts.DrawOneBackSkirtDart()
                        Case 2 : modCalcSkirtDarts.DrawTwoBackSkirtDarts()
                        Case 3 : modCalcSkirtDarts.DrawThreeBackSkirtDarts()
                    End Select

            End Select

        End If

        dpP0.X = CbWaistPt.X + 3
        dpP0.Y = CbWaistPt.Y - 2
        dpP1.X = CbWaistPt.X + 3
        dpP1.Y = 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = CbWaistPt.X + 4
        dpP0.Y = BSideHip.Y + 3
        dpP1.X = CbWaistPt.X + 4
        dpP1.Y = BSideHip.Y - 5

        ' The back bias runs at the opposite angle to the front bias.
        DrawBiasGrainline(dpP0, dpP1, gd45Angle)

        dpP1.X = CbWaistPt.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        'have to go around the waist 
        If udtStyle.lWaist = Enum_WaistStyle.FacedWaist Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            modWaistlineFacings.DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, _
               RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)

        End If

        If udtSetting.SeamAll > 0 Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            ' Piece number 112 ties together the back seams, its label and its separation.
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"

        DrawText(dpP0, 112)

        '''''''''''''''''''''''''''''''''''''''''''''''
        'SEPARATE PIECES
        dpP0.X = FSideHip.X : dpP0.Y = 0
        ' This moves piece 112 by the hip X value so the back lies apart from the front.
        SeparatePieces(112, dpP0)

        '''''''''''''''''''''''''''''''''''''''''''''''

    End Sub
#End Region

#Region "Three Gored Skirt Front and Back (Decomposition Line)"

    'YOKE SKIRT PATTERN
    Friend Sub DecoWYokeSkirtFront()
        ''
        ''   Cameo Clothing Design Software
        ''
        ''   # 51 yokeS Pattern
        ''
        ''   Flared Hemline
        ''   Waistline Darts from the CB and Two SW Darts
        ''   Back Left Waist point aligns with the Back Right Waist Pt
        ''       A slight adjustment to the waist curve may be needed in the pattern development

        ''   Front Waist Darts
        ''   Base Line = Left and Right Dart for Construction
        ''   Set the marked Point 3mm for "top of the dart marking point for the Waistline dart

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, _
               BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            ' The hemline must be known before the lower piece's center front and side are drawn.
            modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'this is the manipulation of the shape using sites waistline dart rotation
            Select Case udtStyle.lWaist

                Case Enum_WaistStyle.ElasticCasingOutside, Enum_WaistStyle.SewInCasingClosed, Enum_WaistStyle.SewInCasingOpenEdges, _
                    Enum_WaistStyle.MockFlySewInCasing
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case Enum_WaistStyle.ElasticStandard
                    modCalcSkirtDarts.DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, _
                       DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    '   Find Locations of Dart Points
                    '   RDart1 and LDart1 waistline dart legs

                    If udtStyle.NumFWaistDarts = 1 Then
                        modCalcSkirtDarts.DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        modCalcSkirtDarts.DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        modCalcSkirtDarts.DrawThreeFrontSkirtDarts()
                    Else
                        ' With no front dart count selected, the waist is drawn as a single
                        ' straight line.
                        AddLineBP(CfWaistPt, FSideWaist)
                    End If
            End Select

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            '-----Front and Back Yoke Points
            Dim iDart As Double = 3

            CfYokePt.X = CfWaistPt.X
            ' The yoke seam starts iDart above the yoke depth at center front and drops to full
            ' depth iDart in at P0R. For example, with LYokeDepth 6: 3 below the waist at center
            ' front, then 6 below and 3 across.
            CfYokePt.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - iDart)

            P0R.X = CfWaistPt.X - iDart
            P0R.Y = CfWaistPt.Y - udtSetting.LYokeDepth

            ' The side end of the yoke seam is iDart down the waist-to-hip curve.
            LocatePtArc(FSideWaist, FMidHip, FSideHip, iDart, SsYokePt)

            P0L.X = SsYokePt.X + iDart
            P0L.Y = SsYokePt.Y

            GetLayer(iLayerNum, colLayerColor, 1)
            DrawCF(CfWaistPt, CfYokePt)
            ' The yoke seam is drawn on layer 1 here and again on layer 7 below, so the yoke and
            ' the lower skirt each form a closed outline.
            AddLineBP(CfYokePt, P0R)

            dpP0.X = SsYokePt.X + 0.25 : dpP0.Y = SsYokePt.Y
            AddArcBP(SsYokePt, dpP0, P0R)
            AddLineBP(FSideWaist, SsYokePt)
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, 1)
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, False, 2)

            '----------------------------------------------

            GetLayer(iLayerNum, colLayerColor, 7)
            ' Layer 7 holds the lower front piece, running from the yoke seam to the hem.
            DrawCF(CfYokePt, CfHem)
            AddLineBP(CfYokePt, P0R)

            dpP0.X = SsYokePt.X + 0.25
            dpP0.Y = SsYokePt.Y
            AddArcBP(SsYokePt, dpP0, P0R)
            AddArcBP(SsYokePt, FMidHip, FSideHip)
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)

            modDrawHemShapes.SkirtFrontHemShapes(CfHem, FSideHem)
            ' Piece 108 is the front yoke and 109 is the lower front. Each gets its own seam
            ' allowance.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfYokePt, udtSetting.SeamAll, True, 1)
            ' The center front at the hem takes the hem width instead of the seam allowance.
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfHem, udtSetting.HemWidth, False, 1)

            dpP0.X = CfYokePt.X
            ' This seam marker sits SeamAll above the yoke point at center front.
            dpP0.Y = CfYokePt.Y + udtSetting.SeamAll
            If udtSetting.SeamAll > 0 Then DrawHorzCenterSeams(dpP0, udtSetting.SeamAll, False, 1)

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Yoke Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = -3
            dpP0.Y = P0R.Y - 3
            gsPieceName = "Skirt Front"

            DrawText(dpP0, 109)

            '''''''''''''''''''''''''''''''''''''''''''''''
            'SEPARATE PIECES

            dpP0.X = 0 : dpP0.Y = -4
            ' Only the lower front piece (109) is moved, 4 down, to split it from the yoke.
            SeparatePieces(109, dpP0)
            '''''''''''''''''''''''''''''''''''''''''''''''

        Catch ex As Exception
            Dim sThisRoutine As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sThisRoutine, ex)
        End Try
    End Sub
    '------------------------------------------------
    'YOKE SKIRT PATTERN
    Friend Sub DecoWYokeSkirtBack()
        ''
        ''
        ''   Cameo version 4.0 - Pattern Library
        ''
        ''   # 51 Skirt Pattern
        ''
        ''   Waistline Darts from the CB and Two SW Darts
        ''   Back Left Waist point aligns with the Back Right Waist Pt
        ''       A slight adjustment to the waist curve may be needed in the pattern development


        GetLayer(iLayerNum, colLayerColor, 2)
        '--------------------------------------------------

        modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, _
           BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' There is no Try block in this routine, so errors here go to the caller.
        modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Select Case udtStyle.lWaist

            Case Enum_WaistStyle.ElasticCasingOutside,
                 Enum_WaistStyle.SewInCasingClosed,
                 Enum_WaistStyle.SewInCasingOpenEdges,
                 Enum_WaistStyle.MockFlySewInCasing
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case Enum_WaistStyle.ElasticStandard
                modCalcSkirtDarts.DrawElasticBackSkirtDarts(BSideWaist)

            Case Else
                '   Find Locations of Dart Points
                '   RDart1 and LDart1 waistline dart legs
                Select Case udtStyle.NumBWaistDarts
                    Case 1 : modCalcSkirtDarts.DrawOneBackSkirtDart()
                    Case 2 : modCalcSkirtDarts.DrawTwoBackSkirtDarts()
                    Case 3 : modCalcSkirtDarts.DrawThreeBackSkirtDarts()

                    Case Else
                        ' With no back dart count selected, the waist is drawn as a single
                        ' straight line.
                        AddLineBP(CbWaistPt, BSideWaist)
                End Select

        End Select

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        Dim iDart As Double
        iDart = 3
        '===========================
        ' Side Backs (back burst), the dart comes down to the hipline
        'calculate the yoke points and the yoke waist darts

        CbYokePt.X = CbWaistPt.X
        CbYokePt.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - iDart)

        ' The back mirrors the front yoke: P0R lies iDart toward +X from the center back, while
        ' the front's lies toward -X.
        P0R.X = CbWaistPt.X + iDart
        P0R.Y = CbWaistPt.Y - udtSetting.LYokeDepth

        LocatePtArc(BSideWaist, BMidHip, BSideHip, iDart, SsYokePt)

        P0L.X = SsYokePt.X - iDart
        P0L.Y = SsYokePt.Y

        '=========================================================
        ' Back Yoke
        GetLayer(iLayerNum, colLayerColor, 2)

        DrawCB(CbWaistPt, CbYokePt)
        AddLineBP(CbYokePt, P0R)
        dpP0.X = SsYokePt.X - 0.25
        dpP0.Y = SsYokePt.Y
        AddArcBP(SsYokePt, dpP0, P0R)

        AddLineBP(BSideWaist, SsYokePt)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbWaistPt, udtSetting.SeamAll, True, 1)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, False, 2)

        '===========================
        ' Back Side Back
        GetLayer(iLayerNum, colLayerColor, 8)
        DrawCB(CbYokePt, CbHem)
        AddLineBP(CbYokePt, P0R)

        dpP0.X = SsYokePt.X - 0.25
        dpP0.Y = SsYokePt.Y
        AddArcBP(SsYokePt, dpP0, P0R)
        AddArcBP(SsYokePt, BMidHip, BSideHip)
        ' The lower back side seam runs straight from the hip down to the hem.
        AddLineBP(BSideHip, BSideHem)   '<< the left side of the skirt starts at the hipline
        FilledRectangleMarking(BSideHip)

        'SKIRT BOTTOM SHAPES
        modDrawHemShapes.SkirtBackHemShapes(CbHem, BSideHem)
        ' Piece 112 is the back yoke and 113 is the lower back.
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbYokePt, udtSetting.SeamAll, True, 1)
        If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CbHem, udtSetting.HemWidth, False, 1)

        dpP0.X = CbYokePt.X
        dpP0.Y = CbYokePt.Y + udtSetting.SeamAll
        If udtSetting.SeamAll > 0 Then DrawHorzCenterSeams(dpP0, udtSetting.SeamAll, True, 1)

        '====================================
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Yoke Back"

        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = P0R.Y - 3
        gsPieceName = "Skirt Back"

        DrawText(dpP0, 113)

        '''''''''''''''''''''''''''''''''''''''''''''''
        'SEPARATE PIECES

        dpP0.X = FSideHip.X : dpP0.Y = 0
        SeparatePieces(112, dpP0)

        dpP0.X = FSideHip.X : dpP0.Y = -4
        ' The lower back is moved 4 further down than the back yoke, keeping the two pieces apart.
        SeparatePieces(113, dpP0)
        '''''''''''''''''''''''''''''''''''''''''''''''

    End Sub


#End Region
End Module
