' modJumpsuitStyles routines of modJumpsuitStyles.vb that 013 also compile (linked).

Partial Module modJumpsuitStyles

    ''' <summary>
    ''' Draws the front bib top, then the back through DressBibTopBack, then straight straps. All
    ''' shapes come from module-level measurements refreshed by the Get calls below.
    ''' </summary>
    Friend Sub DressBibTopFront()
        Try
            Dim fhemwidth As Double = 0
            Dim bhemwidth As Double = 0

            ' GetSkirtFinLength fills FrontFinLength, BackFinLength and HemAllowance. The two
            ' local hem widths only receive values and are then dropped.
            GetSkirtFinLength(FrontFinLength, BackFinLength, fhemwidth, bhemwidth, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Chest is half the front width plus design ease, less 0.25, plus the chest width
            ' setting. FWidth 14, ease 0.5 and FChestWidth 0 give FSw 7.5 and Chest 7.25, so the
            ' top edge ends at x -6.75.
            FSw = udtMeas.FWidth / 2 + gdDesignEase
            Chest = FSw - 0.25 + udtSetting.FChestWidth

            ' The bib top edge sits 3 below Cf and the arm curve starts at y 2 on the FChest side,
            ' so the arc below joins those two heights.
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - 3

            FArmDepth.X = -FChest
            FArmDepth.Y = 2

            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            dpP0.X = 0
            dpP0.Y = udtMeas.Cf - 3
            dpP1.X = -(Chest - 0.5)
            dpP1.Y = udtMeas.Cf - 3
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(Chest - 0.5)
            dpP0.Y = udtMeas.Cf - 3
            dpP1.X = -(Chest - 0.5)
            dpP1.Y = udtMeas.Cf - 3.25
            ' The arc's middle point is 0.25 below the top-edge end, bending the curve from
            ' FArmDepth up to that end.
            AddArcBP(FArmDepth, dpP1, dpP0)
            AddLineBP(FArmDepth, FSideWaist)


            ' For garment type 5, the hem-to-side-waist line is drawn only when ULength is 1.
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1 'for dress floor length look in as the skirt should be floor length
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case Else
                    AddLineBP(dpP0, FSideWaist)
            End Select

            dpP0.X = -3
            dpP0.Y = udtMeas.Cf - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The back is drawn after the front's seams and text. It recomputes the shared Chest
            ' from the back width, so code after this call sees the back's Chest.
            DressBibTopBack()
            ' StrapStyle is overwritten in the shared style record before StraightStraps runs, so
            ' after this method the strap style reads 1 whatever was chosen before.
            udtStyle.StrapStyle = 1
            StraightStraps()

        Catch ex As Exception
            Dim methodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try of its own. When called from DressBibTopFront, an exception here is caught there
    ''' and reported under the front method's name.
    ''' </summary>
    Friend Sub DressBibTopBack()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Dim fhemwidth As Double = 0
        Dim bhemwidth As Double = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, fhemwidth, bhemwidth, HemAllowance)

        GetExtensions(FExtension, BExtension)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' The back Chest has no design ease. BWidth 13 with BChestWidth 0 gives 6.25; with
        ' gdBodyWidth 30 the top edge ends at x -(30 - 5.75) = -24.25.
        Chest = udtMeas.BWidth / 2 - 0.25 + udtSetting.BChestWidth
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - 5
        ' Back x values are measured in from -gdBodyWidth, mirroring the front's measure from 0.
        ' BArmDepth takes its offset from BHip.
        BArmDepth.X = -(gdBodyWidth - BHip)
        BArmDepth.Y = 2
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP1.X = -(gdBodyWidth - (Chest - 0.5))
        dpP1.Y = udtMeas.Cb - 5
        AddLineBP(CbNeckPt, dpP1)

        dpP0.X = -(gdBodyWidth - (Chest - 0.5))
        dpP0.Y = udtMeas.Cb - 5
        dpP1.X = -(gdBodyWidth - (Chest - 0.5))
        dpP1.Y = udtMeas.Cb - 5.25
        AddArcBP(BArmDepth, dpP1, dpP0)

        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    Case 1 'for dress floor length look in as the skirt should be floor length
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case Else
                AddLineBP(dpP0, BSideWaist)
        End Select
        dpP0.X = -4
        dpP0.Y = Depth
        gsPieceName = "Bib Top Back"
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = udtMeas.Cb - 7
        gsPieceName = "Bib Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' GetSeparatePiecesBackOffset refills dpP0, replacing the text position, before layer 104
        ' is separated.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the same front outline as DressBibTopFront, then adds optional torso darts, a sheath
    ''' skirt and a casing to the front piece before the back and straps.
    ''' </summary>
    Friend Sub SheathBibTopFront()
        Try
            Dim fhemwidth As Double = 0
            Dim bhemwidth As Double = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, fhemwidth, bhemwidth, HemAllowance)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            FSw = udtMeas.FWidth / 2 + gdDesignEase
            Chest = FSw - 0.25 + udtSetting.FChestWidth
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - 3
            FArmDepth.X = -FChest
            FArmDepth.Y = 2
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP1.X = -(Chest - 0.5)
            dpP1.Y = udtMeas.Cf - 3
            AddLineBP(CfNeckPt, dpP1)

            dpP0.X = -(Chest - 0.5)
            dpP0.Y = udtMeas.Cf - 3
            dpP1.X = -(Chest - 0.5)
            dpP1.Y = udtMeas.Cf - 3.25
            AddArcBP(FArmDepth, dpP1, dpP0)

            ' When WaistFit is 3 and HemlineSweep is 2, no side line is drawn and FSideWaist is
            ' moved onto FArmDepth. That makes gdFSideseamLength 0 and starts any skirt at the arm
            ' point.
            If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            ' Computed after the side-waist choice above, so it holds either the drawn side line's
            ' length or 0.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            ' Garment type 5 gets no sheath skirt on this piece.
            If Not (giGarmentType = 5) Then DrawSheathFrontSkirt(FSideWaist, FHip)
            If udtStyle.Casing Then DrawFrontWaistCasing(FChest)

            ' Seams are added here before the style text, whereas DressBibTopFront adds them
            ' after.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = -3
            dpP0.Y = udtMeas.Cf - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            SheathBibTopBack()
            udtStyle.StrapStyle = 1
            StraightStraps()

        Catch ex As Exception
            Dim methodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Works like DressBibTopBack, but applies the same side-waist collapse as the front and adds
    ''' optional back darts, skirt and casing.
    ''' </summary>
    Friend Sub SheathBibTopBack()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Dim fhemwidth As Double = 0
        Dim bhemwidth As Double = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, fhemwidth, bhemwidth, HemAllowance)

        GetExtensions(FExtension, BExtension)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Chest = udtMeas.BWidth / 2 - 0.25 + udtSetting.BChestWidth
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - 5
        BArmDepth.X = -(gdBodyWidth - BHip)
        BArmDepth.Y = 2
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP1.X = -(gdBodyWidth - (Chest - 0.5))
        dpP1.Y = udtMeas.Cb - 5
        AddLineBP(CbNeckPt, dpP1)
        dpP0.X = -(gdBodyWidth - (Chest - 0.5))
        dpP0.Y = udtMeas.Cb - 5
        dpP1.X = -(gdBodyWidth - (Chest - 0.5))
        dpP1.Y = udtMeas.Cb - 5.25
        AddArcBP(BArmDepth, dpP1, dpP0)

        If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = udtMeas.Cb - 7
        gsPieceName = "Bib Top Back"
        DrawText(dpP0, 104)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        If Not (giGarmentType = 5) Then DrawSheathBackSkirt(BSideWaist, BHip)
        If udtStyle.Casing Then DrawBackWaistCasing(BChest)

        ' Back seams are added only when the garment type is not 5. The front, by contrast, adds
        ' them whenever SeamAll is positive.
        If (Not (giGarmentType = 5)) And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
    End Sub

End Module
