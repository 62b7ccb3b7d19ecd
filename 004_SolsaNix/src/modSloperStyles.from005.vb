' Members of 005's modSloperStyles that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modSloperStyles.vb as they stand.
Partial Module modSloperStyles

    Dim FCwd As Double
    Dim BCwd As Double
    Dim FDart As Double
    Dim BDart As Double

    '=============================================================================
    '=============================================================================
    Friend Sub ToddlerSkirtSloperFront()
        Try
            ' Toddler front skirt. UStyle "Skirt" uses the skirt dimensions and anything else the
            ' dress-skirt ones. No darts are drawn: the waist is one straight line from CF to the
            ' side.
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)
            Select Case udtStyleText.UStyle
                Case "Skirt"
                    'Get the sloper dimensions
                    GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                Case Else
                    'Get the sloper dimensions
                    GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            End Select
            'Draw in the Waistlines
            AddLineBP(CfWaistPt, FSideWaist)
            'Straight up CB of Body
            dpP0.X = 0.0#
            dpP0.Y = 0.0#
            AddLineBP(dpP0, CfWaistPt)
            'Draw FHip Arc and cross line
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + (1.0# / 4.0#)
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'Draw perpendicular hip line
            dpP0.X = 0.0#
            dpP0.Y = FSideHip.Y
            AddLineBP(dpP0, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = 0.0#
            AddLineBP(FSideHip, dpP1)
            'Draw Bottom of Sloper
            dpP0.X = FSideHip.X
            dpP0.Y = 0.0#
            dpP1.X = 0.0#
            dpP1.Y = 0.0#
            AddLineBP(dpP0, dpP1)
            'Move the sloper into place
            Select Case udtStyleText.UStyle
                Case "Skirt"
                    'Move the sloper into place
                    dpP0.X = 0.0#
                    dpP0.Y = udtSetting.SkirtFinLength - udtShell.FinLength
                    SeparatePieces(197, dpP0)
                    'does not explode
                Case Else
                    'does not explode
                    Select Case udtStyle.ULength
                        Case 1, 2  'Dress, Shift
                            'Move the sloper into place
                            dpP0.X = 0.0#
                            ' Toddler dresses and shifts use udtSetting.FinLength here, not
                            ' SkirtFinLength as the adult skirt does.
                            dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                            SeparatePieces(197, dpP0)
                        Case Else
                            dpP0.X = 0.0#
                            dpP0.Y = -CfWaistPt.Y
                            SeparatePieces(197, dpP0)
                    End Select
            End Select
            ToddlerSkirtSloperBack()
        Catch ex As System.Exception
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub

    Dim SDart As Double

    '=============================================================================
    '=============================================================================
    Friend Sub ToddlerPantsSloperFront()
        Try
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)


            'Get the sloper dimensions
            GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Toddler pants never draw darts; the side waist is always 3/4 inside the hip.
            FSideWaist.X = FSideHip.X + 3.0# / 4.0#
            'Get the centre of the side seam length
            'Establish Points
            dpP0.X = FCrotchExt - (3.0# / 4.0#)
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            'Get point py loking at the hip on the sloper to the hem
            dpP1.X = FSideHip.X + FGrain + FHem / 2
            dpP1.Y = 0.0#
            Locate(dpP0, dpP1, udtShell.PantsFinLength - FCrotchExt, Inseam)
            '===
            'Establish both the front and back 'Ss' points
            P2.X = Inseam.X - 20.0#
            P2.Y = Inseam.Y
            P0.X = FSideHip.X
            P0.Y = FSideWaist.Y - (udtShell.HipDepth + 1.0#) + udtShell.SsDrop
            P1.X = FSideHip.X + FGrain - (FHem / 2)
            P1.Y = 0.0#
            FindInt(Inseam, P2, P0, P1, Ss)
            Inseam.X = FSideHip.X + FGrain + FHem / 2
            Ss.X = FSideHip.X + FGrain - (FHem / 2)
            dPantSsLength = LINELENGTH(P0, Ss)
            '==
            Dim dKneeDepth As Double = FSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop
            ' Playsuit, Overalls, Sleeper and Bib Top draw no waistline, side arc or CF line above
            ' the hip. The legs below are drawn for every style.
            Select Case udtStyleText.UStyle
                Case "Playsuit", "Overalls", "Sleeper", "Bib Top"
                Case Else
                    'Draw the Waistlines
                    AddLineBP(CfWaistPt, FSideWaist)
                    'Draw in the CB hip
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + (1.0# / 4.0#)
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            'Draw the Hip lines
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            AddLineBP(dpP0, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1.0# + udtShell.LowHipDepth)
            AddLineBP(FSideHip, dpP1)

            'Draw in the rise line
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            'Draw in the outer side seam hip line
            dpP0.X = FSideHip.X
            'outside leg line move in
            dpP0.Y = FSideHip.Y - (1.0# + udtShell.LowHipDepth)
            dpP1.X = FSideHip.X + FGrain - FHem / 2.0# - udtShell.KneeWidth
            dpP1.Y = dKneeDepth
            AddLineBP(dpP0, dpP1)
            'Draw in the line between the knee and hem
            dpP0.X = FSideHip.X + FGrain - FHem / 2.0# - udtShell.KneeWidth
            dpP0.Y = dKneeDepth
            AddLineBP(dpP0, Ss)
            '
            dpP1.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP1.Y = dKneeDepth + (1.0# / 4.0#)
            dpP2.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP2.Y = dKneeDepth
            'Draw the arc for the inside of the thigh
            AddArcBP(FCrotchPt, dpP1, dpP2)
            '
            dpP0.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP0.Y = dKneeDepth
            'Inseam hem line
            AddLineBP(dpP0, Inseam)
            dpP0.X = FSideHip.X + FGrain + FHem / 2.0# + udtShell.KneeWidth
            dpP0.Y = dKneeDepth
            dpP1.X = FSideHip.X + FGrain - FHem / 2.0# - udtShell.KneeWidth
            dpP1.Y = dKneeDepth
            'Draw each of fhe lines connecting the Hip/Knee line points
            AddLineBP(dpP0, dpP1)
            AddLineBP(Inseam, Ss)

            ' Both branches place the front at the same Y offset.
            Select Case udtStyleText.UStyle
                Case "Playsuit", "Overalls", "Sleeper", "Bib Top"
                    dpP0.X = 0.0#
                    dpP0.Y = gdSloperYOffset
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = gdSloperYOffset
            End Select
            SeparatePieces(197, dpP0)

            ToddlerPantsSloperBack()
        Catch ex As System.Exception
            Dim strFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strFunctionName, ex)
        End Try
    End Sub


    Friend Sub ToddlerSkirtSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)
        Select Case udtStyleText.UStyle
            Case "Skirt"
                'Get the sloper dimensions
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                'Get the sloper dimensions
                GetDressSkirtSloperDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
        End Select

        'Draw in the Waistlines
        AddLineBP(CbWaistPt, BSideWaist)
        'Straight up cb of body
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(CbWaistPt, dpP1)
        dpP0.X = -gdSloperBodyWidth
        dpP0.Y = BSideHip.Y
        AddLineBP(dpP0, BSideHip)
        'Sloper Hip
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + (1.0# / 4.0#)
        AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = 0.0#
        AddLineBP(BSideHip, dpP1)
        dpP0.X = BSideHip.X
        dpP0.Y = 0.0#
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        'Move the sloper into place
        Select Case udtStyleText.UStyle
            Case "Skirt"
                'Move the sloper into place
                dpP0.X = gdSloperXOffset
                dpP0.Y = udtSetting.SkirtFinLength - udtShell.FinLength
                SeparatePieces(198, dpP0)
                'does not explode
            Case Else
                'does not explode
                Select Case udtStyle.ULength
                    Case 1, 2  'Dress, Shift
                        'Move the sloper into place
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                        SeparatePieces(198, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset
                        dpP0.Y = -CbWaistPt.Y
                        SeparatePieces(198, dpP0)
                End Select
        End Select
    End Sub


    Friend Sub ToddlerPantsSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)

        'draw the back sloper
        'Get the sloper dimensions
        GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Establish Points
        dpP0.X = BSideHip.X
        dpP0.Y = (BSideWaist.Y - (udtShell.HipDepth + 1.0#)) + udtShell.SsDrop
        dpP1.X = BSideHip.X - BGrain + (BHem / 2)
        dpP1.Y = 0.0#
        Locate(dpP0, dpP1, dPantSsLength, Ss)
        ' Draw in the BackHem/Inseam
        ' and then adjusting the back sloped Hip-Hem point in or out,
        ' Ultimately to come to the Ss point.
        P2.X = Ss.X + 20.0#
        P2.Y = Ss.Y
        P0.X = -(gdBodyWidth + BCrotchExt)
        P0.Y = BCrotchPt.Y
        P1.X = BSideHip.X - BGrain - BHem / 2
        P1.Y = 0.0#
        FindInt(Ss, P2, P0, P1, Inseam)
        'back line
        Inseam.X = BSideHip.X - BGrain - (BHem / 2)
        Ss.X = BSideHip.X - BGrain + (BHem / 2)
        Dim dKneeDepth As Double = BSideWaist.Y - udtShell.KneeDepth + udtShell.SsDrop
        ' Set after Ss and Inseam are found, so only the waistline and side arc use this narrowed
        ' side waist.
        BSideWaist.X = BSideHip.X - 3.0# / 4.0#
        Select Case udtStyleText.UStyle
            Case "Playsuit", "Overalls", "Sleeper", "Bib Top"
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                'Draw in the CB hip
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + (1.0# / 4.0#)
                AddArcBP(BSideWaist, dpP1, BSideHip)
                'Draw in the rise line
                AddLineBP(BMidHip, CbWaistPt)
        End Select
        'Draw perpendicular hip line
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        AddLineBP(dpP0, BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0# + udtShell.LowHipDepth)
        AddLineBP(BSideHip, dpP1)
        'Draw down the CB side line to the end of the hip line
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1.0# + udtShell.LowHipDepth)
        'Draw the sloper width across the seat/Crotch Line
        dpP1.X = (BSideHip.X - BGrain) + BHem / 2.0# + udtShell.KneeWidth
        dpP1.Y = dKneeDepth
        AddLineBP(dpP0, dpP1)
        'cross line
        dpP0.X = BSideHip.X - BGrain + BHem / 2.0# + udtShell.KneeWidth
        dpP0.Y = dKneeDepth
        AddLineBP(dpP0, Ss)
        dpP0.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP0.Y = dKneeDepth
        dpP1.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP1.Y = dKneeDepth + (1.0# / 4.0#)
        'Draw the arc for the inside of the thigh
        AddArcBP(dpP0, dpP1, BCrotchPt)
        dpP1.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP1.Y = dKneeDepth
        'Inseam hem line
        AddLineBP(Inseam, dpP1)
        dpP0.X = (BSideHip.X - BGrain) + BHem / 2.0# + udtShell.KneeWidth
        dpP0.Y = dKneeDepth
        dpP1.X = BSideHip.X - BGrain - BHem / 2.0# - udtShell.KneeWidth
        dpP1.Y = dKneeDepth
        'Draw each of fhe lines connecting the Hip/Knee line points
        AddLineBP(dpP0, dpP1)
        AddLineBP(Ss, Inseam)
        'Draw the seat And Rise arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        Select Case udtStyleText.UStyle
            Case "Playsuit", "Overalls", "Sleeper", "Bib Top"
                dpP0.X = gdSloperXOffset
                dpP0.Y = gdSloperYOffset
            Case "Sweat Pants"
                SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2#
                dpP0.X = gdSloperXOffset
                dpP0.Y = -(CFront - SideLength)
            Case Else
                dpP0.X = gdSloperXOffset
                dpP0.Y = 0.0#
        End Select
        SeparatePieces(198, dpP0)
    End Sub


    '=============================================================================
    '=============================================================================
    Friend Sub GetSkirtSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)
        'Finish Sloper Variables
        'Length of Skirt
        If udtShell.FinLength = 0 Then udtShell.FinLength = System.Math.Round(udtShell.KneeDepth)
        ' Fills the skirt points with the waist at y = FinLength and the hem at y = 0. Zero
        ' FinLength, LowWaist and dart positions are replaced with defaults written back into
        ' udtShell, so later routines see the defaults.
        If udtShell.LowWaist = 0.0# Then udtShell.LowWaist = udtMeas.WaistCir
        Sideseam = udtShell.FinLength
        FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
        BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        ' Adjustment Point for straigt or hourglass shape of the different side
        If udtShell.SsMove = 0.0# Then
        ElseIf (udtShell.SsMove > 0.0#) Then
            ' SsMove moves width between front and back: both branches add SsMove to the front and
            ' take it from the back. Example: quarter waist 7 with SsMove 0.5 gives front 7.5 and
            ' back 6.5.
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist - udtShell.SsMove
        ElseIf (udtShell.SsMove < 0.0#) Then
            FWaist = FWaist + udtShell.SsMove
            BWaist = BWaist + Math.Abs(udtShell.SsMove)
        End If
        ' Adjustment Point for straigt or hourglass shape of the different side
        If udtShell.SsMove = 0.0# Then
        ElseIf (udtShell.SsMove > 0.0#) Then
            FHip = FHip + udtShell.SsMove  'divide both
            BHip = BHip - udtShell.SsMove
        ElseIf (udtShell.SsMove < 0.0#) Then
            FHip = FHip + udtShell.SsMove
            BHip = BHip + Math.Abs(udtShell.SsMove)
        End If
        CFront = udtShell.FinLength
        CBack = udtShell.FinLength
        Sideseam = udtShell.FinLength
        'Get the FHip and the point of the waist darts
        If udtShell.FDartPosition = 0.0# Then udtShell.FDartPosition = 3.0#
        If udtShell.BDartPosition = 0.0# Then udtShell.BDartPosition = 3.0#
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition
        '
        CalcSloperSkirtDartUptake(FDart, BDart, SDart)
        '
        CfWaistPt.X = 0.0#
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack
        ' Each side waist sits SDart inside the hip, and each hip point is HipDepth below its side
        ' waist.
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = Sideseam
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtShell.HipDepth
        'Stretch or ease the waist band length to equal that of the ShHipLine length
        'The waist line is easied to the SsLine
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        ' The waist lengths were measured before these drops, so the change the drops cause can be
        ' fed back into the dart uptake.
        If udtShell.CfDrop > 0.0# Then
            CfWaistPt.X = 0.0#
            CfWaistPt.Y = CFront - udtShell.CfDrop
        End If
        If udtShell.CbDrop > 0.0# Then
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CBack - udtShell.CbDrop
        End If

        If udtShell.SsDrop > 0.0# Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If
        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)
        ' Unchanged lengths mean no drop took effect, so the darts from the first pass stand.
        If FWaistLen = FWaistLenBefore And BWaistLen = BWaistLenBefore Then Exit Sub

        'Adjusting waist
        udtShell.LowWaist = udtShell.LowWaist + ((FWaistLen + BWaistLen) - (FWaistLenBefore + BWaistLenBefore)) * 2.0#
        ' LowWaist was just grown by twice the change in the half waist, giving a
        ' full-circumference change. Example: front and back each 0.1 longer gives LowWaist + 0.4.
        ' The darts are then recalculated from the new LowWaist.
        CalcSloperSkirtDartUptake(FDart, BDart, SDart)
    End Sub


    '=============================================================================
    '=============================================================================
    Friend Sub GetDressSkirtSloperDimensions(ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FCwd As Double, ByRef BCwd As Double, ByRef FDart As Double, ByRef BDart As Double)
        'Finish Sloper Variables
        'Length of Skirt
        Sideseam = udtShell.FinLength
        ' Dress-skirt points: the side waist is at FinLength and the CF and CB waist points are
        ' 1/8 lower. Darts are recalculated only when front and back both have darts; otherwise
        ' FDart, BDart and SDart keep the values they already held.
        FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
        FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
        If udtShell.NumFWaistDarts > 0 And udtShell.NumBWaistDarts > 0 Then
            CalcDressSkirtSloperDartUptake(FDart, BDart, SDart)
        End If
        'Get the FHip and the point of the waist darts
        If udtShell.FDartPosition = 0.0# Then udtShell.FDartPosition = 3.0#
        If udtShell.BDartPosition = 0.0# Then udtShell.BDartPosition = 3.0#
        FCwd = udtShell.FDartPosition
        BCwd = udtShell.BDartPosition
        Sideseam = udtShell.FinLength
        '
        CfWaistPt.X = 0.0#
        CfWaistPt.Y = udtShell.FinLength - (1.0# / 8.0#)
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = udtShell.FinLength - (1.0# / 8.0#)
        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = udtShell.FinLength
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = udtShell.FinLength
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = FSideWaist.Y - udtShell.HipDepth
        dpP0.X = -FCwd
        dpP0.Y = CfWaistPt.Y
        dpP1.X = -(FCwd + 1.0# / 4.0#)
        dpP1.Y = CfWaistPt.Y
        Dim dFLWaistLen As Double
        ' The front waist length is the arc from the dart position to the side waist, plus the
        ' FCwd run from CF, less the dart intakes. Any excess over FWaist is then shared among the
        ' darts. Example: arc 6, FCwd 3, one dart 1 wide, FWaist 7 gives 6 + 3 - 1 = 8, so FDart
        ' becomes 1 + 1 = 2.
        dFLWaistLen = LENGTHOFARC(dpP0, dpP1, FSideWaist)

        ' Front counts other than 2 or 3 are treated as one dart.
        If udtShell.NumFWaistDarts = 3 Then
            ' 3 Darts per sect
            dFLWaistLen = dFLWaistLen + FCwd - FDart * 3
        ElseIf udtShell.NumFWaistDarts = 2 Then
            ' 2 Darts per sect
            dFLWaistLen = dFLWaistLen + FCwd - FDart * 2
        Else
            ' 1 Dart per sect
            dFLWaistLen = dFLWaistLen + FCwd - FDart
        End If
        dFLWaistLen = System.Math.Round(dFLWaistLen, 3)
        If udtShell.NumFWaistDarts = 3 Then
            ' 3 Darts per sect
            FDart = FDart + (dFLWaistLen - FWaist) / 3.0#
        ElseIf udtShell.NumFWaistDarts = 2 Then
            ' 2 Darts per sect
            FDart = FDart + (dFLWaistLen - FWaist) / 2.0#
        Else
            ' 1 Dart per sect
            FDart = FDart + (dFLWaistLen - FWaist)
        End If
        '
        dpP0.X = -(gdBodyWidth - BCwd)
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -(gdBodyWidth - (BCwd + 1.0# / 4.0#))
        dpP1.Y = CbWaistPt.Y
        Dim dBLWaistLen As Double
        dBLWaistLen = LENGTHOFARC(dpP0, dpP1, BSideWaist)

        ' Back counts other than 1 or 2 are treated as three darts.
        If udtShell.NumBWaistDarts = 1 Then
            dBLWaistLen = dBLWaistLen + BCwd - BDart
        ElseIf udtShell.NumBWaistDarts = 2 Then
            dBLWaistLen = dBLWaistLen + BCwd - BDart * 2
        Else
            dBLWaistLen = dBLWaistLen + BCwd - BDart * 3
        End If
        dBLWaistLen = System.Math.Round(dBLWaistLen, 3)
        If udtShell.NumBWaistDarts = 1 Then
            BDart = BDart + (dBLWaistLen - BWaist)
        ElseIf udtShell.NumBWaistDarts = 2 Then
            BDart = BDart + (dBLWaistLen - BWaist) / 2.0#
        Else
            BDart = BDart + (dBLWaistLen - BWaist) / 3.0#
        End If
    End Sub


    ''' <summary>
    ''' Fills all pant points. Type 5 (bodysuit) uses the body waist and fixed CF and CB points.
    ''' Other types use LowWaist with SsMove, then correct the darts so the measured waist equals
    ''' the target. Zero LowWaist and dart positions are replaced in udtShell and persist.
    ''' </summary>
    Friend Sub GetPantSloperDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d, ByRef FWaist As Double, ByRef BWaist As Double, ByRef FGrain As Double, ByRef BGrain As Double, ByRef FHem As Double, ByRef BHem As Double, ByRef FCrotchExt As Double, ByRef BCrotchExt As Double, ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        'Finish Sloper Variables
        If udtShell.LowWaist = 0.0# Then udtShell.LowWaist = udtMeas.WaistCir
        If udtShell.FDartPosition = 0.0# Then udtShell.FDartPosition = 3.0#
        If udtShell.BDartPosition = 0.0# Then udtShell.BDartPosition = 3.0#
        Dim dCrotchExt, dAngle As Double
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                FWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
                BWaist = (udtMeas.WaistCir + udtShell.WaistEase) / 4.0#
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                FCwd = udtShell.FTorsoDartPosition
                BCwd = udtShell.BTorsoDartPosition
                Sideseam = gdSideseam
                CFront = Sideseam - (1.0# / 8.0#)
                CBack = Sideseam - (1.0# / 4.0#)
            Case Else
                FWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
                BWaist = (udtShell.LowWaist + udtShell.WaistEase) / 4.0#
                ' Adjustment Point for straigt or hourglass shape of the different side
                If udtShell.SsMove = 0.0# Then
                ElseIf (udtShell.SsMove > 0.0#) Then
                    FWaist = FWaist + udtShell.SsMove
                    BWaist = BWaist - udtShell.SsMove
                ElseIf (udtShell.SsMove < 0.0#) Then
                    FWaist = FWaist + udtShell.SsMove
                    BWaist = BWaist + Math.Abs(udtShell.SsMove)
                End If
                FHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                BHip = (udtMeas.HipCir + udtShell.HipEase) / 4.0#
                ' Adjustment Point for straigt or hourglass shape of the different side
                If udtShell.SsMove = 0.0# Then
                ElseIf (udtShell.SsMove > 0.0#) Then
                    FHip = FHip + udtShell.SsMove  'divide both
                    BHip = BHip - udtShell.SsMove
                ElseIf (udtShell.SsMove < 0.0#) Then
                    FHip = FHip + udtShell.SsMove
                    BHip = BHip + Math.Abs(udtShell.SsMove)
                End If
                CFront = gdSideseam
                CBack = gdSideseam
                Sideseam = CFront
        End Select

        ' Each crotch extension is a fraction of its quarter hip plus the user adjustment; the
        ' back also loses 3/4.
        FCrotchExt = FHip * gdFCrotch + udtShell.FCrotchExt
        BCrotchExt = BHip * gdBCrotch - (3.0# / 4.0#) + udtShell.BCrotchExt
        'Calculate the measuremnent to get the desired hipline
        dCrotchExt = FHip + BHip + (FCrotchExt + BCrotchExt)
        '
        dAngle = dCrotchExt - (gdThighCir + (2.0# + 1.0# / 2.0#))
        ' If hips plus extensions fall short of thigh + 2 1/2, each extension takes half the
        ' shortfall. Example: hips 10 and 10 with extensions 2 and 3 total 25 against 26.5, so
        ' each grows by 0.75. dAngle here holds that difference.
        If dCrotchExt < gdThighCir + (2.0# + 1.0# / 2.0#) Then
            FCrotchExt = FCrotchExt + Math.Abs(dAngle / 2.0#)
            BCrotchExt = BCrotchExt + Math.Abs(dAngle / 2.0#)
        End If
        ' Each grain line sits midway across its leg width. BGrain simplifies to (BHip +
        ' BCrotchExt) / 2.
        FGrain = (FHip + FCrotchExt) / 2.0#
        BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2.0#
        'x Leg/Grain
        FCwd = FHip - FGrain
        BCwd = BHip - BGrain
        ' x Leg/Grain
        FHem = (udtShell.PantsHemCir / 2.0#) - (1.0# / 4.0#)
        BHem = (udtShell.PantsHemCir / 2.0#) + (1.0# / 4.0#)
        ' The front hem is 1/4 narrower and the back 1/4 wider than half the hem circumference.
        ' SsMove shifts half its value from back to front, so the pair always totals PantsHemCir.
        If udtShell.SsMove = 0.0# Then
        ElseIf (udtShell.SsMove > 0.0#) Then
            FHem = FHem + (udtShell.SsMove / 2.0#)
            BHem = BHem - (udtShell.SsMove / 2.0#)
        ElseIf (udtShell.SsMove < 0.0#) Then
            FHem = FHem + (udtShell.SsMove / 2.0#)
            BHem = BHem + Math.Abs(udtShell.SsMove / 2.0#)
        End If
        CalcSloperPantDartUptake(FDart, BDart, SDart)
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                CfWaistPt.X = 0.0#
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam
                FSideWaist.X = -(FHip - (3.0# / 4.0#))
                FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - (3.0# / 4.0#)))
                BSideWaist.Y = gdSideseam
                'Get the point of the Crotchline
                Crotch = gdCrotchDepth + udtShell.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0.0#
                FMidHip.Y = gdSideseam - (udtShell.HipDepth / 2.0#)
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - (udtShell.HipDepth / 2.0#)
            Case Else
                ' The CF waist starts one front dart in from x = 0, and the CB waist one back dart
                ' in from CB.
                CfWaistPt.X = -FDart
                CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart)
                CbWaistPt.Y = CBack
                FSideWaist.X = -(FHip - SDart)
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                BSideWaist.Y = Sideseam
                'Get the point of the Crotchline
                Crotch = gdCrotchDepth + udtShell.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0.0#
                FMidHip.Y = FSideWaist.Y - udtShell.HipDepth
                BMidHip.X = CbWaistPt.X
                BMidHip.Y = BSideWaist.Y - udtShell.HipDepth
        End Select

        FSideHip.X = -FHip
        FSideHip.Y = (FSideWaist.Y - udtShell.HipDepth)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = (BSideWaist.Y - udtShell.HipDepth)
        'for the length of the front and back sloper for the back and front waistline
        'Stretch or ease the waist band length to equal that of the ShHipLine length
        'The waist line is easied to the SsLine
        FWaistLenBefore = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLenBefore = LINELENGTH(CbWaistPt, BSideWaist)
        ' The CF and CB drops re-place the waist points along the lines to the mid-hip points.
        ' SsDrop re-places the side waists along the lines to the side hips.
        If Not udtShell.CfDrop = 0.0# Then
            Locate(CfWaistPt, FMidHip, udtShell.CfDrop, CfWaistPt)
        End If
        If Not udtShell.CbDrop = 0.0# Then
            Locate(CbWaistPt, BMidHip, udtShell.CbDrop, CbWaistPt)
        End If

        If Not udtShell.SsDrop = 0.0# Then
            Locate(FSideWaist, FSideHip, udtShell.SsDrop, FSideWaist)
            Locate(BSideWaist, BSideHip, udtShell.SsDrop, BSideWaist)
        End If

        'Calculation for the sloper
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                Locate(FMidHip, CfWaistPt, -(1.0# / 4.0#), FMidCrotch)
                Locate(BMidHip, CbWaistPt, -(1.0# / 4.0#), BMidCrotch)
            Case Else
                FWaistLen = ShellCalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                BWaistLen = ShellCalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
                ' This is an exact comparison, so any difference is spread over the darts. With no
                ' front darts, the whole excess instead shifts the CF waist point by that amount.
                ' With no back darts, the back is left unchanged.
                If Not (FWaistLen = FWaist And BWaistLen = BWaist) Then
                    'Adjusting waist
                    If udtShell.NumFWaistDarts > 0 Then
                        FDart = FDart + ((FWaistLen - FWaist) / udtShell.NumFWaistDarts)
                    Else
                        'Added in on 18th & March is 15th & 23rd May 2001
                        FDart = FWaistLen - FWaist
                        CfWaistPt.X = CfWaistPt.X - FDart
                    End If
                    If udtShell.NumBWaistDarts > 0 Then
                        BDart = BDart + ((BWaistLen - BWaist) / udtShell.NumBWaistDarts)
                    End If
                End If
                'Calculate from the Ss to the hip using the following lines
                Locate(FSideHip, FMidHip, FHip, FMidHip)
                ' The crotch control point is taken from the re-placed mid-hip point with a -1/4
                ' distance along the line to the CF waist.
                Locate(FMidHip, CfWaistPt, -(1.0# / 4.0#), FMidCrotch)
                Locate(BSideHip, BMidHip, BHip, BMidHip)
                Locate(BMidHip, CbWaistPt, -(1.0# / 4.0#), BMidCrotch)
                ' The crotch width and height settings shift each mid-hip point and its crotch
                ' control point by the same amounts.
                FMidHip.X = FMidHip.X + udtShell.FCrotchWidth
                FMidHip.Y = FMidHip.Y + udtShell.FCrotchHeight
                BMidHip.X = BMidHip.X + udtShell.BCrotchWidth
                BMidHip.Y = BMidHip.Y + udtShell.BCrotchHeight

                FMidCrotch.X = FMidCrotch.X + udtShell.FCrotchWidth
                FMidCrotch.Y = FMidCrotch.Y + udtShell.FCrotchHeight
                BMidCrotch.X = BMidCrotch.X + udtShell.BCrotchWidth
                BMidCrotch.Y = BMidCrotch.Y + udtShell.BCrotchHeight
        End Select

    End Sub


    ''' <summary>
    ''' Splits the hip-waist difference: 33% to the front darts, 33% to the back darts and 34% to
    ''' the side seams. Front and back use the split circumferences from GetWaist and GetHip, while
    ''' the side share uses the full measurements. Example: hip 40, waist 28, no ease gives a half
    ''' difference of 6, so SDart = 6 × 0.34 / 2 = 1.02. GetDressSkirtSloperDimensions calls this
    ''' only when both dart counts are positive.
    ''' </summary>
    Friend Sub CalcDressSkirtSloperDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        'divided into 33%
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
        Dim FWaistCir As Double, BWaistCir As Double, FHipCir, BHipCir As Double
        GetWaist(FWaistCir, BWaistCir)
        GetHip(FHipCir, BHipCir)
        FDart = ((FHipCir - FWaistCir) * 2 * (33.0# / 100.0#)) / (udtShell.NumFWaistDarts)
        BDart = ((BHipCir - BWaistCir) * 2 * (33.0# / 100.0#)) / (udtShell.NumBWaistDarts)
        SDart = HipMSideDiff * (34.0# / 100.0#) / 2.0#   'divided into 34% x 2
    End Sub

    Dim WaistLen1 As Double
    Dim WaistLen2 As Double
    Dim WaistLen3 As Double
    Dim WaistLen4 As Double

    '=============================================================================
    '=============================================================================
    Friend Function ShellCalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double
        ' Returns the sewn front waist length, meaning the waist segments between darts with each
        ' dart's width excluded. Dart positions follow the drawing routines. Example: CF to dart
        ' 3, dart 1 wide, dart to side 4 gives 7.
        Dim FWaistLen As Double, dFDPt, dFRDPt, dFLDPt, dFRDrt, dFLDrt As Point2d
        Dim dMidDart1, dDartPt1, dFRDrt1, dFLDrt1 As Point2d
        dFDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
        dFDPt.Y = CfWaistPt.Y
        LegLength = LINELENGTH(dFDPt, FSideWaist) / 3
        Select Case udtShell.NumFWaistDarts
            Case 0
                FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                dFRDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition)
                dFRDPt.Y = CfWaistPt.Y
                dFLDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
                dFLDPt.Y = CfWaistPt.Y
                WaistLen1 = LINELENGTH(CfWaistPt, dFRDPt)
                WaistLen2 = LINELENGTH(dFLDPt, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2
            Case 2
                dFRDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition)
                dFRDPt.Y = CfWaistPt.Y
                dFLDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
                dFLDPt.Y = CfWaistPt.Y
                Locate(dFDPt, FSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dFDPt, FDart / 2.0#, dFRDrt)
                Locate(dMidDart1, dFDPt, -FDart / 2.0#, dFLDrt)
                WaistLen1 = LINELENGTH(CfWaistPt, dFRDPt)
                WaistLen2 = LINELENGTH(dFLDPt, dFRDrt)
                WaistLen3 = LINELENGTH(dFLDrt, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                dFRDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition)
                dFRDPt.Y = CfWaistPt.Y
                dFLDPt.X = (CfWaistPt.X) - (udtShell.FDartPosition + FDart)
                dFLDPt.Y = CfWaistPt.Y
                Locate(dFDPt, FSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dFDPt, FDart / 2.0#, dFRDrt)
                Locate(dMidDart1, dFDPt, -FDart / 2.0#, dFLDrt)
                Locate(FSideWaist, dFDPt, LegLength, dDartPt1)
                Locate(dDartPt1, dFDPt, FDart / 2.0#, dFRDrt1)
                Locate(dDartPt1, dFDPt, -FDart / 2.0#, dFLDrt1)
                WaistLen1 = LINELENGTH(CfWaistPt, dFRDPt)
                WaistLen2 = LINELENGTH(dFLDPt, dFRDrt)
                WaistLen3 = LINELENGTH(dFLDrt, dFRDrt1)
                WaistLen4 = LINELENGTH(dFLDrt1, FSideWaist)
                FWaistLen = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select
        Return FWaistLen
    End Function

    Dim RDartLen As Double
    Dim LDartLen As Double

    '=============================================================================
    '=============================================================================
    Friend Function ShellCalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double
        ' Back counterpart. The second dart's legs are evened up before the segment to the side is
        ' measured. A count of 0 or above 3 returns 0.
        Dim BWaistLen As Double, dBDPt, dBRDPt, dBLDPt, dBRDrt, dBLDrt As Point2d
        Dim dMidDart1, dDartPt1, dBRDrt1, dBLDrt1 As Point2d
        dBDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
        dBDPt.Y = CbWaistPt.Y
        LegLength = LINELENGTH(dBDPt, BSideWaist) / 3
        Dim RDartLen, LDartLen As Double
        Dim dBDartPt As Point2d
        Select Case udtShell.NumBWaistDarts
            Case 0
            Case 1
                dBRDPt.X = CbWaistPt.X + (udtShell.BDartPosition)
                dBRDPt.Y = CbWaistPt.Y
                dBLDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                dBLDPt.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, dBRDPt)
                WaistLen2 = LINELENGTH(dBLDPt, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2
            Case 2
                Locate(dBDPt, BSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dBDPt, -BDart / 2.0#, dBRDrt)
                Locate(dMidDart1, dBDPt, BDart / 2.0#, dBLDrt)
                dBDartPt.X = dMidDart1.X
                dBDartPt.Y = CbWaistPt.Y - (udtShell.LBDartLength)
                RDartLen = LINELENGTH(dBRDrt, dBDartPt)
                LDartLen = LINELENGTH(dBLDrt, dBDartPt)
                RDartLen = LDartLen - RDartLen
                Locate(dBRDrt, dBDartPt, -RDartLen, dBRDrt)
                dBRDPt.X = CbWaistPt.X + (udtShell.BDartPosition)
                dBRDPt.Y = CbWaistPt.Y
                dBLDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                dBLDPt.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, dBRDPt)
                WaistLen2 = LINELENGTH(dBLDPt, dBLDrt)
                WaistLen3 = LINELENGTH(dBRDrt, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2 + WaistLen3
            Case 3
                Locate(dBDPt, BSideWaist, LegLength, dMidDart1)
                Locate(dMidDart1, dBDPt, -BDart / 2.0#, dBRDrt)
                Locate(dMidDart1, dBDPt, BDart / 2.0#, dBLDrt)
                dBDartPt.X = dMidDart1.X
                dBDartPt.Y = CbWaistPt.Y - (udtShell.LBDartLength)
                RDartLen = LINELENGTH(dBRDrt, dBDartPt)
                LDartLen = LINELENGTH(dBLDrt, dBDartPt)
                RDartLen = LDartLen - RDartLen
                Locate(dBRDrt, dBDartPt, -RDartLen, dBRDrt)
                Locate(BSideWaist, dBDPt, LegLength, dDartPt1)
                Locate(dDartPt1, BSideWaist, -BDart / 2.0#, dBRDrt1)
                Locate(dDartPt1, BSideWaist, BDart / 2.0#, dBLDrt1)
                dBRDPt.X = CbWaistPt.X + (udtShell.BDartPosition)
                dBRDPt.Y = CbWaistPt.Y
                dBLDPt.X = CbWaistPt.X + (udtShell.BDartPosition + BDart)
                dBLDPt.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, dBRDPt)
                WaistLen2 = LINELENGTH(dBLDPt, dBLDrt)
                WaistLen3 = LINELENGTH(dBRDrt, dBRDrt1)
                WaistLen4 = LINELENGTH(dBLDrt1, BSideWaist)
                BWaistLen = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
        End Select

        Return BWaistLen
    End Function


    '=============================================================================
    '=============================================================================
    Friend Sub CalcSloperPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        ' Shares the half hip-waist difference 30/30/40 among front, back and sides. A negative
        ' SsMove gives 40/20/40 and a positive one 20/40/40. Dividing by count + 1 keeps zero-dart
        ' blocks defined. Example: difference 6 with two front darts gives 6 × 0.3 / 3 = 0.6, and
        ' SDart = 6 × 0.4 / 2 = 1.2.
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        Select Case giGarmentType
            Case 5 'Bodysuit sloper
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
            Case Else
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtShell.LowWaist + udtShell.WaistEase) / 2.0#)
        End Select

        Dim dFrontDartPct As Double, dBackDartPct As Double, dSideDartPct As Double
        If udtShell.SsMove = 0.0# Then
            dFrontDartPct = 0.3
            dBackDartPct = 0.3
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove < 0.0# Then
            dFrontDartPct = 0.4
            dBackDartPct = 0.2
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove > 0.0# Then
            dFrontDartPct = 0.2
            dBackDartPct = 0.4
            dSideDartPct = 0.4
        End If

        FDart = Math.Round(((HipMSideDiff * dFrontDartPct) / (udtShell.NumFWaistDarts + 1)), 3)
        BDart = Math.Round(((HipMSideDiff * dBackDartPct) / (udtShell.NumBWaistDarts + 1)), 3)
        SDart = Math.Round(((HipMSideDiff * dSideDartPct) / 2.0), 3)
    End Sub


    ''' <summary>
    ''' Uses the same shares as the pant version, but divides by the dart count itself rather than
    ''' count + 1.
    ''' </summary>
    Friend Sub CalcSloperSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)
        Dim HipMSideDiff As Double
        'Hip: Waist Difference
        Select Case giGarmentType
            Case 5  'Bodysuit sloper
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtMeas.WaistCir + udtShell.WaistEase) / 2.0#)
            Case Else
                HipMSideDiff = ((udtMeas.HipCir + udtShell.HipEase) / 2.0#) - ((udtShell.LowWaist + udtShell.WaistEase) / 2.0#)
        End Select
        Dim dFrontDartPct As Double, dBackDartPct As Double, dSideDartPct As Double
        If udtShell.SsMove = 0.0# Then
            dFrontDartPct = 0.3
            dBackDartPct = 0.3
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove < 0.0# Then
            dFrontDartPct = 0.4
            dBackDartPct = 0.2
            dSideDartPct = 0.4
        ElseIf udtShell.SsMove > 0.0# Then
            dFrontDartPct = 0.2
            dBackDartPct = 0.4
            dSideDartPct = 0.4
        End If
        FDart = Math.Round(((HipMSideDiff * dFrontDartPct) / udtShell.NumFWaistDarts), 3)
        BDart = Math.Round(((HipMSideDiff * dBackDartPct) / udtShell.NumBWaistDarts), 3)
        SDart = Math.Round(((HipMSideDiff * dSideDartPct) / 2.0), 3)

    End Sub

End Module
