' Generates a garment's pattern pieces, combines them into one layout and prints that layout.
' LoadDrawingSymbolFiles resets the CAD controls and loads the symbol libraries for giGarmentType
' into CAD2 and CAD3. CreatePatternFiles then draws each piece on its own control and saves it as
' a .pat file under Contents, setting a gb*File flag only when the save succeeds. OpenStyle reads
' those flags and merges the saved files side by side into CADAll, so it has to run after
' CreatePatternFiles. PrintStyle and RePrintStyle send frmPrint.CADAll, or an existing print file,
' to the print engine.
Imports CADEngineCameo
Imports SolsaNix.modStructures

Module modShowAllPatterns
    ''' <summary>
    ''' Picks the piece set from giGarmentType: types 9, 1, 10, 11 and 12 start from the torso, and
    ''' 6 and 8 start from the lower body. Any other value draws and saves nothing. The draw
    ''' routines take no control argument, so gActiveCAD is set before each call to make the
    ''' intended control active while that piece is drawn. A flag is set to True only when SaveLAS
    ''' returns True; a failed save leaves it unchanged. An exception goes to GeneralError and skips
    ''' every piece that has not been reached yet.
    ''' </summary>
    Friend Sub CreatePatternFiles()
        Dim bReturn As Boolean

        Try
            Select Case giGarmentType
                Case 9
                    ' Torso-based types set giComponentFlag to 1, while pants and skirt (6 and 8)
                    ' set it to 5.
                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    DrawAccessories()

                    ' Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    ' OpenStyle merges Torso.pat only when gbTorsoFile is True, so a failed save
                    ' here drops the torso from the combined layout.
                    bReturn = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bReturn = True Then
                        gbTorsoFile = True
                    End If

                    ' Accessories check only Pocket1 and Pocket5, unlike the nine-field test used
                    ' by types 11, 6 and 8. Example: Pocket1 = 0 and Pocket5 = 2 still draws and
                    ' saves Pocket.pat.
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket5 > 0 Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bReturn = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bReturn = True Then
                            gbPocketFile = True
                        End If
                    End If
                Case 1
                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    ' Type 1 produces only a torso file. No sleeve, collar or pocket pieces are
                    ' drawn for it.
                    DrawSlopers()

                    ' Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    bReturn = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bReturn = True Then
                        gbTorsoFile = True
                    End If
                Case 10
                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    ' Type 10 also produces only Torso.pat, drawn by DrawFoundation.
                    DrawFoundation()

                    ' Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    bReturn = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")

                    If bReturn = True Then
                        gbTorsoFile = True
                    End If
                Case 11
                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    ' Activewear is the only type that can produce torso, sleeve, collar and
                    ' pocket files in a single run.
                    DrawActivewear()

                    'Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    bReturn = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bReturn = True Then
                        gbTorsoFile = True
                    End If


                    ' SleeveStyle 16 and 20 produce no sleeve file. SleeveStyle 33 and 34 skip
                    ' DrawSleeve, draw a cuff only when SleeveCuff > 0, and still save Sleeve.pat.
                    ' Every other style branches on the style text below.
                    Select Case udtStyle.SleeveStyle
                        ' This empty case is what keeps styles 16 and 20 out of the Case Else
                        ' branch, so no sleeve piece is drawn or saved for them.
                        Case 16, 20
                        Case 33, 34
                            gActiveCAD = CADSleeve
                            If udtStyle.SleeveCuff > 0 Then
                                DrawSleeveCuff()
                            End If

                            'Create blocks to bring back false lines (ie; darts...)
                            CreateBlocks(gActiveCAD)

                            bReturn = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                            If bReturn = True Then
                                gbSleeveFile = True
                            End If
                        Case Else
                            ' Only the exact text "Warm Up" takes the cuff-only path. Any other
                            ' style text falls through to the full sleeve draw.
                            Select Case udtStyleText.UStyle
                                Case "Warm Up"
                                    gActiveCAD = CADSleeve
                                    If udtStyle.SleeveCuff > 0 Then
                                        DrawSleeveCuff()
                                    End If

                                    'Create blocks to bring back false lines (ie; darts...)
                                    CreateBlocks(gActiveCAD)

                                    bReturn = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                    If bReturn = True Then
                                        gbSleeveFile = True
                                    End If
                                Case Else
                                    ' Example: SleeveStyle = 12 with any UStyle other than "Warm
                                    ' Up" draws and saves the sleeve, while SleeveStyle = 0 leaves
                                    ' gbSleeveFile untouched.
                                    If udtStyle.SleeveStyle > 0 Then
                                        ' Draw Sleeve Pattern
                                        gActiveCAD = CADSleeve
                                        DrawSleeve()
                                        'Create blocks to bring back false lines (ie; darts...)
                                        CreateBlocks(gActiveCAD)

                                        bReturn = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                        If bReturn = True Then
                                            gbSleeveFile = True
                                        End If
                                    End If
                            End Select
                    End Select

                    ' Any nonzero CollarStyle produces a collar piece, negative values included.
                    If udtStyle.CollarStyle <> 0 Then
                        gActiveCAD = CADCollar
                        DrawCollar()
                        'Create blocks to bring back false lines (ie; darts...)
                        CreateBlocks(gActiveCAD)

                        bReturn = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                        If bReturn = True Then
                            gbCollarFile = True
                        End If
                    End If

                    ' If any of these nine pocket fields is positive, DrawPocket is called once
                    ' and one Pocket.pat is saved. Example: only LPocket = 1 is enough to trigger
                    ' it.
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 _
                    Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 _
                    Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        gActiveCAD = CADPocket
                        DrawPocket()

                        bReturn = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bReturn = True Then
                            gbPocketFile = True
                        End If
                    End If
                    ' After switching among sleeve, collar and pocket controls, the torso control
                    ' is made active again, so code that runs afterwards works on the torso.
                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                Case 6
                    giComponentFlag = 5
                    gActiveCAD = CADLower

                    ' Pants and skirts draw on CADLower and save Lower.pat, the file that
                    ' OpenStyle merges when gbLowerFile is True.
                    DrawPants()

                    'Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    bReturn = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                    If bReturn = True Then
                        gbLowerFile = True
                    End If

                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 _
                    Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 _
                    Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bReturn = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bReturn = True Then
                            gbPocketFile = True
                        End If
                    End If
                    ' Makes the lower control active again after the pocket control was used.
                    gActiveCAD = CADLower
                Case 8
                    giComponentFlag = 5
                    gActiveCAD = CADLower

                    DrawSkirt()

                    'Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    bReturn = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")

                    If bReturn = True Then
                        gbLowerFile = True
                    End If

                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 _
                    Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 _
                    Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bReturn = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                        If bReturn = True Then
                            gbPocketFile = True
                        End If
                    End If
                    ' Makes the lower control active again after the pocket control was used, as
                    ' in the pants branch.
                    gActiveCAD = CADLower
                Case 12
                    giComponentFlag = 1
                    gActiveCAD = CADTorso
                    ' Swimwear produces only Torso.pat. No separate pocket, sleeve or collar files
                    ' are made for it.
                    DrawSwimwear()

                    ' Create blocks to bring back false lines (ie; darts...)
                    CreateBlocks(gActiveCAD)

                    bReturn = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                    If bReturn = True Then
                        gbTorsoFile = True
                    End If
            End Select

        Catch ex As Exception
            ' The method name is read through reflection so GeneralError can report where the
            ' failure happened.
            Dim ThisMethod As System.Reflection.MethodBase = System.Reflection.MethodBase.GetCurrentMethod()
            GeneralError(ThisMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the three CAD controls for a new garment. CAD2 and CAD3 are emptied, and then the
    ''' same symbol libraries are loaded into both, so the two controls hold identical definitions.
    ''' The Get*Drawing call for the garment runs only after its libraries are loaded. Any garment
    ''' type not listed loads nothing and calls no Get routine.
    ''' </summary>
    Friend Sub LoadDrawingSymbolFiles()
        Dim sDocumentation As String

        Try
            ' CAD1 receives the same display settings as CAD2 and CAD3, but its drawing is never
            ' cleared here.
            CAD1.SetTextHeight(-1, udtText.TextHeight)
            CAD1.SetConstructionPoint(False)
            CAD1.SetPreviewMode(True)
            CAD1.ShowScrollBars(False)
            CAD1.SetHandlePoint(False)

            ' The drawing is cleared and erased entities are purged before unused symbol
            ' definitions are unloaded, so definitions used only by the previous drawing count as
            ' unused and are dropped.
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


            ' Text height comes from udtText.TextHeight, so all three controls share one text
            ' size.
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

            ' Each path is gsDrawingsPath joined directly to a file name with no separator, so
            ' gsDrawingsPath must already end with one.
            Select Case giGarmentType
                Case 9
                    sDocumentation = gsDrawingsPath & "PMVAccessories.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    GetAccessoriesDrawing()
                Case 1
                    sDocumentation = gsDrawingsPath & "PMVSloperSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    GetSloperDrawing()
                Case 10
                    ' Foundation loads three libraries, one of them PMVPantySymbols.las.
                    sDocumentation = gsDrawingsPath & "PMVFoundationSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    sDocumentation = gsDrawingsPath & "PMVBraSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    sDocumentation = gsDrawingsPath & "PMVPantySymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    GetFoundationDrawing()
                Case 11
                    ' Activewear loads fourteen libraries, covering the torso, neckline, collar,
                    ' sleeve, cuff, pocket, hem, sideseam, pant and skirt symbols that the
                    ' activewear branch of CreatePatternFiles may need.
                    sDocumentation = gsDrawingsPath & "PMVTopSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PMVActivewearSkirtSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PantHemlines.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PMVPantySymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)


                    GetActivewearDrawing()
                Case 6
                    ' Pants load five libraries, among them pocket symbols, because
                    ' CreatePatternFiles may draw a pocket piece for type 6.
                    sDocumentation = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PantHemlines.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PMVPantySymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    GetPantsDrawing()
                Case 8
                    ' Skirts load six libraries. PantSymbols.las is loaded here as well as
                    ' PMVSkirtSymbols.las.
                    sDocumentation = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PMVSkirtSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    GetSkirtDrawing()
                Case 12


                    ' Swimwear loads three libraries, sharing the neckline and panty symbols with
                    ' the other types.
                    sDocumentation = gsDrawingsPath & "PMVSwimwearSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)
                    sDocumentation = gsDrawingsPath & "PMVPantySymbols.las"
                    CAD2.LoadDXFDefs(sDocumentation)
                    CAD3.LoadDXFDefs(sDocumentation)

                    GetSwimwearDrawing()
            End Select
        Catch ex As Exception
            Dim ThisMethod As System.Reflection.MethodBase = System.Reflection.MethodBase.GetCurrentMethod()
            GeneralError(ThisMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds CADAll from the saved .pat files, placing each one to the right of whatever has
    ''' already been merged. Before each merge the current content is selected, the view is zoomed
    ''' to that selection, and GetCurrentZoomBP returns its corners. The X of the second corner plus
    ''' 1 becomes the insertion X. Example: if the existing pieces end at x = 24.5, the next file is
    ''' merged at x = 25.5. When the drawing is empty, the insertion point keeps its previous X.
    ''' vPoint4.Y is never assigned here, so every file is merged at the same Y.
    ''' </summary>
    Friend Sub OpenStyle()
        Dim bReturn As Boolean
        Dim vBp2, vPenPoint1 As Point2d
        Dim sMergeFile As String
        Dim vPoint4 As Point2d

        Try
            gActiveCAD = CADAll
            ' Clearing first ensures pieces from an earlier style are not measured or kept.
            gActiveCAD.ClearDrawing()

            ' Accessories merge only torso and pocket.
            If giGarmentType = 9 Then
                If Not CADAll.IsDrawingEmpty Then
                    bReturn = CADAll.SelectAll
                    CADAll.ZoomSelectedTool()
                    ' vBp2 receives the far corner of the zoomed extent, and its X is used as the
                    ' right edge of the content merged so far.
                    GetCurrentZoomBP(vPenPoint1, vBp2)
                    vBp2.X = vBp2.X + 1
                    vPoint4.X = vBp2.X
                End If

                sMergeFile = gsSystemPath & "\Contents\Torso.pat"
                ' The extent is measured even when gbTorsoFile is False. In that case no file is
                ' merged, and the measured X is simply carried into the pocket step.
                If gbTorsoFile Then CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                If gbPocketFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If
                    sMergeFile = gsSystemPath & "\Contents\Pocket.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If
            Else
                If gbTorsoFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If

                    sMergeFile = gsSystemPath & "\Contents\Torso.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If

                ' The selection left by the extent measurement is cleared before the next optional
                ' merge.
                bReturn = CADAll.DeSelectAll
                If gbSleeveFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If
                    sMergeFile = gsSystemPath & "\Contents\Sleeve.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If

                bReturn = CADAll.DeSelectAll
                If gbCollarFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If

                    sMergeFile = gsSystemPath & "\Contents\Collar.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If

                bReturn = CADAll.DeSelectAll
                ' Lower.pat is merged after the torso, sleeve and collar files, so in the strip it
                ' lies to the right of those pieces.
                If gbLowerFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If

                    sMergeFile = gsSystemPath & "\Contents\Lower.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If

                bReturn = CADAll.DeSelectAll
                If gbPocketFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If

                    sMergeFile = gsSystemPath & "\Contents\Pocket.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If

                bReturn = CADAll.DeSelectAll
                ' CreatePatternFiles never sets gbFacingFile, so Facing.pat is merged only when
                ' that flag was set before this call.
                If gbFacingFile = True Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturn = CADAll.SelectAll
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(vPenPoint1, vBp2)
                        vBp2.X = vBp2.X + 1
                        vPoint4.X = vBp2.X
                    End If

                    sMergeFile = gsSystemPath & "\Contents\Facing.pat"
                    CADAll.MergeDXFWithPoint(sMergeFile, vPoint4.X, vPoint4.Y)
                End If
            End If

            bReturn = CADAll.DeSelectAll
            ' gActiveCAD is CADAll at this point, so this checks the merged drawing.
            ' NonOverlapSymbols runs only when at least one file was merged.
            If Not gActiveCAD.IsDrawingEmpty Then
                CADAll.NonOverlapSymbols(2)
            End If
            ' The final zoom fits every merged piece into the view, replacing the per-merge zooms
            ' used for measuring.
            CADAll.ZoomAllTool()

            KillTempFiles()
        Catch ex As Exception
            Dim ThisMethod As System.Reflection.MethodBase = System.Reflection.MethodBase.GetCurrentMethod()
            GeneralError(ThisMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the current layout of frmPrint.CADAll through a temporary copy saved as
    ''' &lt;StyleName&gt;.pat. Printing happens only in retail mode and only when iPrintStatus is 2,
    ''' the value used when no seam reminder applies. With SeamAll = 0 and the PrintNoSeams reminder
    ''' on, Reminders(2) decides the status after Reminder is set to 4, and any result other than 2
    ''' cancels the print.
    ''' </summary>
    Friend Sub PrintStyle()
        Dim sPrintFileName As String = ""
        Dim iPrintStatus As Integer

        Try
            ' The help page is generated before the print engine is configured, because
            ' SetPrintHelpFile later points the engine at gsPrintHelpHTML.
            GeneratePrintScreenHelpHTML()

            If (udtSetting.SeamAll = 0) And (udtReminders.PrintNoSeams = True) Then
                udtReminders.Reminder = 4
                iPrintStatus = Reminders(2)
            Else
                iPrintStatus = 2
            End If

            If gbRetailMode Then
                If iPrintStatus = 2 Then
                    If Not frmPrint.CADAll.IsDrawingEmpty Then
                        ' The file name comes straight from udtStyle.StyleName, so that name must
                        ' be valid as part of a file path.
                        sPrintFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
                        frmPrint.CADAll.SaveLAS(sPrintFileName)
                    Else
                        ' For an empty drawing, PrintFile receives an empty name and nothing is
                        ' deleted afterwards.
                        sPrintFileName = String.Empty
                    End If

                    ' The stored scale is overwritten with 0 before it is passed to SetPrintScale,
                    ' so whatever was stored earlier is never used here.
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
                    If udtPrint.PrintMarks = True Then
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        ' When reference marks are turned off, -1 is passed instead of the stored
                        ' mark style.
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                    End If
                    frmPrint.CADAll.PrintFile(sPrintFileName)
                End If
            End If
            ' The saved copy is deleted only when one was written. Outside retail mode, or when
            ' printing was cancelled, the name is still empty. An exception before this line skips
            ' the deletion.
            If sPrintFileName <> String.Empty Then
                Kill(sPrintFileName)
            End If
        Catch ex As Exception
            Dim ThisMethod As System.Reflection.MethodBase = System.Reflection.MethodBase.GetCurrentMethod()
            GeneralError(ThisMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends an existing print file back to the print engine in reprint mode. The settings match
    ''' PrintStyle except that no help file is set and there is no seam reminder check. The caller
    ''' supplies the file path. PrintScale is reset to 0 and KillTempFiles runs whether or not
    ''' retail mode is on.
    ''' </summary>
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)
        Try
            udtPrint.PrintScale = 0

            If gbRetailMode Then
                frmPrint.CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
                frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
                frmPrint.CADAll.SetPrintSetup(True)
                frmPrint.CADAll.EnablePrintScale(True)
                frmPrint.CADAll.EnableTileSelect(True)
                frmPrint.CADAll.EnablePieceSelect(True)
                If udtPrint.PrintMarks = True Then
                    frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                End If
                ' SetReprint(True) is applied after the other print settings and immediately
                ' before PrintFile, so that PrintFile call runs in reprint mode.
                frmPrint.CADAll.SetReprint(True)
                frmPrint.CADAll.PrintFile(sPrintFileName)
            End If
            KillTempFiles()
        Catch ex As Exception
            Dim ThisMethod As System.Reflection.MethodBase = System.Reflection.MethodBase.GetCurrentMethod()
            GeneralError(ThisMethod.Name, ex)
        End Try
    End Sub
End Module
