''' <summary>
''' Builds the separate pattern-piece files for the current garment type, combines them into one
''' view, and sends drawings to the print control. CreatePatternFiles draws each piece on its own
''' CAD control and saves it to a .pat file under the Contents folder. A matching global flag is set
''' only when that save returns True. OpenStyle reads those flags to decide which files to merge
''' into CADAll, placing each piece to the right of what is already there, so CreatePatternFiles
''' must run first for the view to show current pieces. LoadDrawingSymbolFiles resets CAD2 and CAD3
''' and loads the symbol libraries the garment type needs before the matching Get...Drawing routine
''' builds the picture. PrintStyle and RePrintStyle configure frmPrint.CADAll from udtPrint, and
''' every routine hands exceptions to GeneralError instead of rethrowing them.
''' </summary>
Module modShowAllPatterns

    '***********************************************************
    'To redraw by going back through the redraw code must draw all pieces
    'Done when reopening or retrieveing garment and reprinting
    '***********************************************************

    Friend Sub CreatePatternFiles()

        ' An exception from any drawing routine or SaveLAS skips all remaining pieces. Files and
        ' flags already written in this run stay as they are.
        Try

            ' Holds the SaveLAS result for the piece just saved. Each gb...File flag is set only
            ' when that result is True, and this routine only ever sets flags to True. A piece
            ' skipped in this run therefore keeps whatever flag value it already had.
            Dim bDone As Boolean

            ' Only garment types 9, 1, 2, 3, 5, 6 and 8 are handled. Any other value draws and
            ' saves nothing.
            Select Case giGarmentType

                ' Accessories are drawn on the torso control and saved as Torso.pat. Only a pocket
                ' is added after that; no sleeve, collar or facing is made.
                Case 9

                    ' giComponentFlag is set before each group of pieces is drawn. This routine
                    ' uses 1 for torso work, 2 for collar and facing work, and 5 for lower-body
                    ' work.
                    giComponentFlag = 1
                    ' CreateBlocks is passed gActiveCAD, so the active control must be switched to
                    ' the target control before the Draw routine and CreateBlocks run.
                    gActiveCAD = CADTorso
                    DrawAccessories()
                    CreateBlocks(gActiveCAD)

                    bDone = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bDone Then gbTorsoFile = True

                    ' For accessories only Pocket1 and Pocket5 are checked. The garment types
                    ' below test all eight pocket fields plus LPocket.
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket5 > 0 Then

                        gActiveCAD = CADPocket
                        ' Pocket pieces are saved straight after DrawPocket with no CreateBlocks
                        ' call, and this holds in every case of this routine.
                        DrawPocket()

                        bDone = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bDone Then gbPocketFile = True

                    End If

                ' Slopers produce only Torso.pat, so OpenStyle merges at most that one file for
                ' this type.
                Case 1 'Slopers (just for reference on the screen)

                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    DrawSlopers()
                    CreateBlocks(gActiveCAD)

                    bDone = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bDone Then gbTorsoFile = True

                ' Blouse pieces are produced in order: torso, sleeve, collar, pockets, facing. The
                ' torso must come first because the back neckline facing relies on it.
                Case 2 'Blouse

                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    DrawBlouse()
                    CreateBlocks(gActiveCAD)

                    bDone = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bDone Then gbTorsoFile = True

                    ' Sleeve styles 24, 27 and 38 produce no Sleeve.pat. Styles 22 and 23 produce
                    ' only a cuff.
                    Select Case udtStyle.SleeveStyle

                        Case 24, 27, 38
                            'do not draw the sleeve piece

                        Case 22, 23
                            gActiveCAD = CADSleeve
                            ' The cuff is drawn only when SleeveCuff is positive. CreateBlocks and
                            ' the save still run when it is not, so Sleeve.pat can be written from
                            ' an undrawn control.
                            If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
                            CreateBlocks(gActiveCAD)
                            bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                            If bDone Then gbSleeveFile = True

                        Case Else
                            Select Case udtStyleText.UStyle
                                ' A Warm Up style always gets a Sleeve.pat for any other sleeve
                                ' style, but its piece comes from DrawSleeveCuff, not DrawSleeve.
                                ' For example, with SleeveStyle 0 the cuff path still runs.
                                Case "Warm Up" 'always have a sleeve no matter what size
                                    gActiveCAD = CADSleeve
                                    If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
                                    CreateBlocks(gActiveCAD)
                                    bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                    If bDone Then gbSleeveFile = True
                                Case Else
                                    ' Outside Warm Up, a sleeve is drawn only for a positive style
                                    ' when gbComboFacing is False. SleeveStyle 0 or a combo facing
                                    ' leaves no sleeve file.
                                    If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                        gActiveCAD = CADSleeve
                                        DrawSleeve()
                                        CreateBlocks(gActiveCAD)

                                        bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                        If bDone Then gbSleeveFile = True
                                    End If
                            End Select
                    End Select

                    ' Any nonzero CollarStyle draws a collar. In the blouse case giComponentFlag
                    ' stays at 1 for it.
                    If udtStyle.CollarStyle <> 0 Then
                        gActiveCAD = CADCollar
                        DrawCollar()
                        CreateBlocks(gActiveCAD)

                        bDone = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                        If bDone Then gbCollarFile = True
                    End If

                    ' One positive pocket field is enough. All pockets are drawn by a single
                    ' DrawPocket call into one Pocket.pat.
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                        gActiveCAD = CADPocket
                        DrawPocket()

                        bDone = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bDone Then gbPocketFile = True

                    End If

                    ' Facings are built on CADFacing with component flag 2, after the torso has
                    ' already been drawn and saved.
                    giComponentFlag = 2
                    gActiveCAD = CADFacing

                    ' FNeckline 11 and 12 give no facing. Values 8, 20 and 33 give back neckline
                    ' facings, 14 gives a band neck facing, and every other value goes through
                    ' DrawFacing.
                    Select Case udtStyle.FNeckline

                        Case 11, 12
                            'do nothing

                        Case 8
                            BackNecklineFacings()  'must follow BLOUSE
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case 14
                            BandNeckFacing()
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case 20, 33
                            BackNecklineFacings()
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case Else
                            Select Case udtStyleText.UStyle
                                ' A Ballet style gets a facing only when it has no collar. For
                                ' example, CollarStyle 3 leaves Facing.pat unwritten for Ballet,
                                ' while any other style draws it.
                                Case "Ballet"
                                    If udtStyle.CollarStyle = 0 Then
                                        DrawFacing()
                                        CreateBlocks(gActiveCAD)

                                        bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bDone Then gbFacingFile = True
                                    End If
                                Case Else
                                    DrawFacing()
                                    CreateBlocks(gActiveCAD)

                                    bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                    If bDone Then gbFacingFile = True
                            End Select
                    End Select

                    ' Restores the torso control and flag 1, so the caller is left on the torso
                    ' control after a blouse.
                    giComponentFlag = 1
                    gActiveCAD = CADTorso

                ' The dress case follows the blouse sequence with three differences. It has no
                ' Warm Up sleeve rule, it switches to flag 2 for the collar, and it draws a skirt
                ' on CADLower before the pockets.
                Case 3 'Dress

                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    DrawDressBodice()
                    CreateBlocks(gActiveCAD)

                    bDone = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bDone Then gbTorsoFile = True

                    Select Case udtStyle.SleeveStyle

                        Case 24, 27, 38
                            'do not draw the sleeve piece

                        Case 22, 23
                            gActiveCAD = CADSleeve
                            If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
                            CreateBlocks(gActiveCAD)

                            bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                            If bDone Then gbSleeveFile = True

                        Case Else
                            If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                gActiveCAD = CADSleeve
                                DrawSleeve()
                                CreateBlocks(gActiveCAD)

                                bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bDone Then gbSleeveFile = True
                            End If
                    End Select

                    If udtStyle.CollarStyle <> 0 Then
                        ' Unlike the blouse and jumpsuit cases, the dress collar is drawn with
                        ' component flag 2.
                        giComponentFlag = 2
                        gActiveCAD = CADCollar
                        DrawCollar()
                        CreateBlocks(gActiveCAD)

                        bDone = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                        If bDone Then gbCollarFile = True
                    End If

                    ' The skirt part of the dress is a separate lower piece with flag 5, saved as
                    ' Lower.pat for OpenStyle to merge after the collar.
                    giComponentFlag = 5
                    gActiveCAD = CADLower
                    DrawDressSkirt()
                    CreateBlocks(gActiveCAD)

                    bDone = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                    If bDone Then gbLowerFile = True

                    ' Pockets are drawn after the skirt, so Pocket.pat follows Lower.pat in the
                    ' save order.
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                        gActiveCAD = CADPocket
                        DrawPocket()

                        bDone = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bDone Then gbPocketFile = True

                    End If

                    ' The facing rules here match the blouse case, including no facing for a
                    ' collared Ballet style.
                    giComponentFlag = 2
                    gActiveCAD = CADFacing

                    Select Case udtStyle.FNeckline

                        Case 11, 12
                            'do nothing

                        Case 8
                            BackNecklineFacings()  'must follow BLOUSE
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case 14
                            BandNeckFacing()
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case 20, 33
                            BackNecklineFacings()
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Ballet"
                                    If udtStyle.CollarStyle = 0 Then
                                        DrawFacing()
                                        CreateBlocks(gActiveCAD)

                                        bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bDone Then gbFacingFile = True
                                    End If
                                Case Else
                                    DrawFacing()
                                    CreateBlocks(gActiveCAD)

                                    bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                    If bDone Then gbFacingFile = True
                            End Select
                    End Select

                    ' Leaves the torso control active and flag 1 set, as the blouse case does.
                    giComponentFlag = 1
                    gActiveCAD = CADTorso

                ' A jumpsuit is drawn as one torso piece by DrawJumpsuit. No Lower.pat is
                ' produced, and sleeves, collar, pockets and facing follow the blouse rules
                ' without the Warm Up exception.
                Case 5 'Jumpsuit

                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    DrawJumpsuit()
                    CreateBlocks(gActiveCAD)

                    bDone = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bDone Then gbTorsoFile = True

                    Select Case udtStyle.SleeveStyle

                        Case 24, 27, 38
                            'do not draw the sleeve piece

                        Case 22, 23
                            gActiveCAD = CADSleeve
                            If udtStyle.SleeveCuff > 0 Then DrawSleeveCuff()
                            CreateBlocks(gActiveCAD)

                            bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                            If bDone Then gbSleeveFile = True

                        Case Else
                            If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                gActiveCAD = CADSleeve
                                DrawSleeve()
                                CreateBlocks(gActiveCAD)

                                bDone = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bDone Then gbSleeveFile = True
                            End If
                    End Select

                    ' The collar keeps component flag 1 here, as in the blouse case.
                    If udtStyle.CollarStyle <> 0 Then
                        gActiveCAD = CADCollar
                        DrawCollar()
                        CreateBlocks(gActiveCAD)

                        bDone = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                        If bDone Then gbCollarFile = True
                    End If

                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                        gActiveCAD = CADPocket
                        DrawPocket()

                        bDone = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bDone Then gbPocketFile = True

                    End If

                    giComponentFlag = 2
                    gActiveCAD = CADFacing

                    Select Case udtStyle.FNeckline

                        Case 11, 12
                            'do nothing

                        Case 8
                            BackNecklineFacings()  'must follow BLOUSE
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case 14
                            BandNeckFacing()
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case 20, 33
                            BackNecklineFacings()
                            CreateBlocks(gActiveCAD)

                            bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                            If bDone Then gbFacingFile = True

                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Ballet"
                                    If udtStyle.CollarStyle = 0 Then
                                        DrawFacing()
                                        CreateBlocks(gActiveCAD)

                                        bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bDone Then gbFacingFile = True
                                    End If
                                Case Else
                                    DrawFacing()
                                    CreateBlocks(gActiveCAD)

                                    bDone = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                    If bDone Then gbFacingFile = True
                            End Select
                    End Select

                    giComponentFlag = 1
                    gActiveCAD = CADTorso

                ' Trousers produce only Lower.pat and an optional Pocket.pat, all with flag 5. No
                ' torso, sleeve, collar or facing file is written.
                Case 6  'Trouser

                    giComponentFlag = 5
                    gActiveCAD = CADLower
                    DrawPants()
                    CreateBlocks(gActiveCAD)

                    bDone = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                    If bDone Then gbLowerFile = True

                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                        gActiveCAD = CADPocket
                        DrawPocket()

                        bDone = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bDone Then gbPocketFile = True

                    End If

                    ' Leaves the lower control active. giComponentFlag stays at 5 because the
                    ' pocket step does not change it.
                    gActiveCAD = CADLower   'switch to lower CAD

                ' Skirts follow the same lower-only pattern as trousers, with DrawSkirt in place
                ' of DrawPants.
                Case 8  'Skirt

                    giComponentFlag = 5
                    gActiveCAD = CADLower
                    DrawSkirt()
                    CreateBlocks(gActiveCAD)

                    bDone = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                    If bDone Then gbLowerFile = True

                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                        gActiveCAD = CADPocket
                        DrawPocket()

                        bDone = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bDone Then gbPocketFile = True

                    End If

                    gActiveCAD = CADLower   'switch to lower

            End Select

        Catch ex As Exception
            ' The failing method's name is passed along with the exception, and the routine ends
            ' without rethrowing.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the three CAD controls and loads the symbol libraries for the garment type into
    ''' CAD2 and CAD3. It then calls the Get...Drawing routine for that type, which runs only after
    ''' every library load has been attempted.
    ''' </summary>
    Friend Sub LoadDrawingSymbolFiles()

        Try

            ' CAD1 is only configured, never cleared, while CAD2 and CAD3 are emptied below.
            CAD1.SetTextHeight(-1, udtText.TextHeight)
            CAD1.SetConstructionPoint(False)
            CAD1.SetPreviewMode(True)
            CAD1.ShowScrollBars(False)
            CAD1.SetHandlePoint(False)

            ' Clearing, purging erased items and unloading unused definitions in this order
            ' empties CAD2 and CAD3 before this garment type's libraries go into them.
            CAD2.ClearDrawing()
            CAD2.PurgeErased()
            CAD2.UnloadUnusedSymbolDefinitions()
            CAD2.SetConstructionPoint(False)
            CAD3.ClearDrawing()
            CAD3.PurgeErased()
            CAD3.UnloadUnusedSymbolDefinitions()
            CAD3.SetConstructionPoint(False)

            CAD1.SetTextHeight(-1, udtText.TextHeight)
            CAD1.SetConstructionPoint(False)
            CAD1.SetPreviewMode(True)
            CAD1.ShowScrollBars(False)
            CAD1.SetHandlePoint(False)

            ' Each control gets the text height from udtText, preview mode on, and construction
            ' points, scroll bars and handle points off.
            CAD2.SetTextHeight(-1, udtText.TextHeight)
            CAD2.SetConstructionPoint(False)
            CAD2.SetPreviewMode(True)
            CAD2.ShowScrollBars(False)
            CAD2.SetHandlePoint(False)

            CAD3.SetTextHeight(-1, udtText.TextHeight)
            CAD3.SetConstructionPoint(False)
            CAD3.SetPreviewMode(True)
            CAD3.ShowScrollBars(False)
            CAD3.SetHandlePoint(False)

            Dim sFileName As String
            ' Each LoadDXFDefs result is stored here and overwritten by the next load without
            ' being read. A library that fails to load does not stop the later loads or the
            ' Get...Drawing call.
            Dim Status As Boolean

            ' A garment type not listed loads no libraries and builds no drawing, leaving CAD2 and
            ' CAD3 empty after the reset above.
            Select Case giGarmentType

                Case 9

                    ' Every library is loaded into both CAD2 and CAD3, so both controls hold the
                    ' same set of definitions.
                    sFileName = gsDrawingsPath & "KnitsAccessories.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)
                    GetAccessoriesDrawing()

                Case 1 'Slopers

                    sFileName = gsDrawingsPath & "SloperSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)
                    GetSloperDrawing()

                Case 2 'Blouse

                    ' Blouse loads twelve libraries covering tops, darts, necklines, three collar
                    ' families, sleeves, cuffs, pockets, skirts, hemlines and side seams.
                    sFileName = gsDrawingsPath & "TopSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "DartSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "NecklineSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "CollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SleeveSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PocketSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SkirtSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "HemlineSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SideseamSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    ' Called only after all twelve loads, so the drawing can use any of those
                    ' symbols.
                    GetBlouseDrawing()

                Case 3 'Dress

                    ' Dress loads the same twelve libraries as Blouse, in the same order.
                    sFileName = gsDrawingsPath & "TopSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "DartSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "NecklineSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "CollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SleeveSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PocketSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SkirtSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "HemlineSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SideseamSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    GetDressDrawing()

                Case 5 'Jumpsuit

                    ' Jumpsuit loads twelve libraries. It swaps the skirt and hemline libraries
                    ' for the pant and pant hemline ones.
                    sFileName = gsDrawingsPath & "TopSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "DartSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PantSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PantHemlines.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "NecklineSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "CollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SleeveSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PocketSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SideseamSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    GetJumpsuitDrawing()

                Case 6 'Trouser

                    ' Trousers load only four libraries: pants, darts, pant hemlines and pockets.
                    sFileName = gsDrawingsPath & "PantSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "DartSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PantHemlines.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PocketSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    GetPantsDrawing()

                Case 8 'Skirt

                    ' Skirts load five libraries: skirt, darts, hemlines, pockets and side seams.
                    sFileName = gsDrawingsPath & "SkirtSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "DartSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "HemlineSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "PocketSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    sFileName = gsDrawingsPath & "SideseamSymbols.las"
                    Status = CAD2.LoadDXFDefs(sFileName)
                    Status = CAD3.LoadDXFDefs(sFileName)

                    GetSkirtDrawing()

            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds CADAll from the .pat files flagged by CreatePatternFiles. Each flagged file is
    ''' merged to the right of everything already on the drawing, and the view is then spread out
    ''' and zoomed to fit.
    ''' </summary>
    Friend Sub OpenStyle()

        Dim bDone As Boolean
        Dim Oldp2 As Point2d
        Dim Oldp1 As Point2d
        Dim Newp1 As Point2d
        Dim sFileName As String

        Try

            'file may have been an accessory or sloper file then load the top box only
            'places components that have changed onto drawing starting with newest piece first
            'control placed on viewall drawing.

            gActiveCAD = CADAll

            ' The drawing is cleared first. The first piece therefore lands at Newp1 as declared,
            ' and only later pieces are shifted right.
            gActiveCAD.ClearDrawing()
            ' Accessories merge only Torso.pat and Pocket.pat. Other types go through the longer
            ' sequence below.
            If giGarmentType = 9 Then
                If Not CADAll.IsDrawingEmpty() Then
                    bDone = CADAll.SelectAll()
                    CADAll.ZoomSelectedTool()
                    ' Zooms to the current selection and reads its corner points. One unit past
                    ' Oldp2.X becomes the insert X; for example, if the pieces so far end at X =
                    ' 42, the next piece merges at X = 43. Newp1.Y is never assigned, so every
                    ' piece shares the same Y.
                    GetCurrentZoomBP(Oldp1, Oldp2)
                    Oldp2.X = Oldp2.X + 1
                    Newp1.X = Oldp2.X
                End If

                sFileName = gsSystemPath & "\Contents\Torso.pat"
                ' The torso is merged only when its file was saved successfully. A missing flag
                ' skips the merge without error.
                If gbTorsoFile Then CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)

                If gbPocketFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Pocket.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If
            Else
                ' Non-accessory pieces are merged in a fixed order: torso, sleeve, collar, lower,
                ' pocket, facing. This matches the left-to-right order they appear in.
                If gbTorsoFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Torso.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If

                ' Clears the selection made for measuring, so the next SelectAll starts fresh.
                bDone = CADAll.DeSelectAll()
                If gbSleeveFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Sleeve.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If

                bDone = CADAll.DeSelectAll()
                If gbCollarFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Collar.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If

                bDone = CADAll.DeSelectAll()
                If gbLowerFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Lower.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If

                bDone = CADAll.DeSelectAll()
                If gbPocketFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Pocket.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If

                bDone = CADAll.DeSelectAll()
                If gbFacingFile Then
                    If Not CADAll.IsDrawingEmpty() Then
                        bDone = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(Oldp1, Oldp2)
                        Oldp2.X = Oldp2.X + 1
                        Newp1.X = Oldp2.X
                    End If

                    sFileName = gsSystemPath & "\Contents\Facing.pat"
                    CADAll.MergeDXFWithPoint(sFileName, Newp1.X, Newp1.Y)
                End If
            End If

            ' NonOverlapSymbols(2) runs only after every merge, on the full set of pieces, before
            ' the view is zoomed to show them all.
            bDone = CADAll.DeSelectAll()
            CADAll.NonOverlapSymbols(2)

            CADAll.ZoomAllTool()

            ' Temporary files are removed only after a successful merge. An exception jumps past
            ' this call.
            KillTempFiles()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the combined drawing in retail mode by saving it to a temporary .pat named after the
    ''' style. That file is passed to frmPrint.CADAll and deleted afterward.
    ''' </summary>
    Friend Sub PrintStyle()

        Dim bDone As Boolean
        Dim sFileName As String

        ' Starts empty so the Kill below is skipped whenever nothing was saved, including when not
        ' in retail mode.
        sFileName = ""

        Try

            Dim iResponse As Integer

            ' The help page is generated before any print settings are applied. Its path,
            ' gsPrintHelpHTML, is handed to the control further down.
            GeneratePrintScreenHelpHTML()

            ' With no seam allowance (SeamAll = 0) and the PrintNoSeams reminder on, the user is
            ' asked through Reminders(2) with Reminder set to 4. Otherwise iResponse is forced to
            ' 2, so printing proceeds without asking.
            If udtSetting.SeamAll = 0 And udtReminders.PrintNoSeams Then
                udtReminders.Reminder = 4
                iResponse = Reminders(2)
            Else
                iResponse = 2
            End If

            'reconfigure screen (printsetup, cbprintscale, drawing name, graphics delayers)
            If gbRetailMode Then
                ' Printing happens only in retail mode and only when the response is 2. Any other
                ' answer skips printing and leaves sFileName empty.
                If iResponse = 2 Then

                    ' An empty drawing is not saved, and PrintFile is then called with an empty
                    ' file name.
                    If Not frmPrint.CADAll.IsDrawingEmpty() Then
                        sFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
                        bDone = frmPrint.CADAll.SaveLAS(sFileName)
                    Else
                        sFileName = ""
                    End If

                    ' The zero scale is written into udtPrint itself, so the stored print scale is
                    ' replaced before it is passed to the control.
                    udtPrint.PrintScale = 0
                    frmPrint.CADAll.SetPrintHelpFile(gsPrintHelpHTML)
                    frmPrint.CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
                    frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                    frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                    frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
                    frmPrint.CADAll.SetPrintSetup(True)
                    frmPrint.CADAll.EnablePrintScale(True)
                    frmPrint.CADAll.EnableTileSelect(True)
                    frmPrint.CADAll.EnablePieceSelect(True)

                    ' Passing -1 turns reference marks off. Otherwise the stored mark style is
                    ' used.
                    If udtPrint.PrintMarks Then
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                    End If

                    frmPrint.CADAll.PrintFile(sFileName)
                End If
            End If

            ' Deletes the temporary style file after printing. An exception raised after the save
            ' skips this line and leaves the file behind.
            If sFileName <> "" Then Kill(sFileName)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reprints an existing file given by path, with SetReprint(True). Unlike PrintStyle it shows
    ''' no reminder, sets no help file, and does not delete the file it prints.
    ''' </summary>
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)

        Try

            'reconfigure screen (printsetup, cbprintscale, drawing name, graphics delayers)
            udtPrint.PrintScale = 0
            ' udtPrint.PrintScale is zeroed before this check, so it is reset even when not in
            ' retail mode and nothing prints.
            If gbRetailMode Then
                With frmPrint.CADAll
                    .SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
                    .SetPrintScale(udtPrint.PrintScale)
                    .SetPrintAllToBlack(udtPrint.AllToBlack)
                    .SetPrintLineWidth(udtPrint.LineWidth)
                    .SetPrintSetup(True)
                    .EnablePrintScale(True)
                    .EnableTileSelect(True)
                    .EnablePieceSelect(True)

                    If udtPrint.PrintMarks Then
                        .SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        .SetPrintReferenceMarkStyle(-1)
                    End If

                    ' SetReprint(True) is set just before PrintFile, so the control treats the
                    ' given file as a reprint.
                    .SetReprint(True)
                    .PrintFile(sPrintFileName)
                End With
            End If

            ' Runs whether or not anything was printed, but an exception from the print calls
            ' skips it.
            KillTempFiles()

        Catch ex As Exception
            ' Errors are reported through GeneralError with the method name, matching the other
            ' routines in this module.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
