' modSloperStyles routines of modSloperStyles.vb that 004, 013 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modSloperStyles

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

End Module
