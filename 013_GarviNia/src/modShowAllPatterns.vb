''' <summary>
''' Builds a garment's pattern pieces, lays them out together, and prints or reprints them.
''' CreatePatternFiles draws each piece that the garment type and style call for on its own CAD
''' control. It saves each piece as a .pat file under the Contents folder and raises a matching
''' gb...File flag. OpenStyle reads those same flags to merge the saved files side by side into
''' CADAll, so the files must be created before it runs. LoadDrawingSymbolFiles prepares the preview
''' controls and loads the symbol libraries a garment type uses. PrintStyle and RePrintStyle push
''' udtPrint settings to frmPrint.CADAll and print, with every routine sharing state through globals
''' such as udtStyle, giGarmentType, gActiveCAD and giComponentFlag.
''' </summary>
Module modShowAllPatterns
	''' <summary>
	''' Holds the answer from Reminders when PrintStyle asks about printing without seam allowance;
	''' 2 is the value that lets printing go ahead, and it is forced to 2 when no reminder is
	''' needed.
	''' </summary>
	Private iResponse As Integer
    ''' <summary>
    ''' Scratch result of the latest SaveLAS or LoadDXFDefs call, shared at module level by
    ''' CreatePatternFiles and LoadDrawingSymbolFiles; each call overwrites it, so it only means
    ''' something right after the line that set it.
    ''' </summary>
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Draws and saves every piece of the current style. Each piece follows the same steps: point
    ''' gActiveCAD (and sometimes giComponentFlag) at the piece's control, call its Draw routine,
    ''' run CreateBlocks on that control, then SaveLAS to gsSystemPath\Contents\&lt;Piece&gt;.pat,
    ''' raising the piece's gb flag only when the save returns True. The flags are only ever set to
    ''' True here, except the sloper torso and skirt pocket, which take the save result directly, so
    ''' a failed save otherwise leaves the flag's earlier value. A garment type outside 1 to 9
    ''' produces no files.
    ''' </summary>
    Friend Sub CreatePatternFiles()

        Try

            ' Collection styles use their own builder and bypass every rule below, including the
            ' armhole override.
            If udtStyle.IsCollectionStyle Then
                CreateCollectionsPatternFiles()

            Else

                ' Armhole type 4 forces sleeve style 1 before any piece is drawn. Traced through
                ' the blouse branch: style 1 is not 22 to 24, 27 or 49, so Case Else applies, and
                ' since 1 > 0 a sleeve is drawn and saved as long as gbComboFacing is False.
                If udtStyle.ArmholeType = 4 Then
                    udtStyle.SleeveStyle = 1
                End If


                ' Each branch draws and saves the main body first, so Torso.pat (Lower.pat for
                ' pants and skirts) is attempted before any secondary piece; an exception in a
                ' later piece still leaves the earlier files and flags in place.
                Select Case giGarmentType
                    ' Accessories: one drawing on CADTorso plus a pocket file only when Pocket1 or
                    ' Pocket5 is set; the other pocket fields are not consulted in this branch.
                    Case 9
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawAccessories()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        If bReturnVal Then
                            gbTorsoFile = True
                        End If
                        ' This branch does not restore gActiveCAD afterwards, so it stays on
                        ' CADPocket whenever a pocket was drawn.
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket5 > 0) Then
                            gActiveCAD = CADPocket
                            ' Pocket pieces go straight from DrawPocket to SaveLAS without the
                            ' CreateBlocks pass the other pieces get, and that holds in every
                            ' branch of this method.
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                    ' Sloper: only the torso is produced, and gbTorsoFile takes the save result
                    ' directly, so a failed save clears it.
                    Case 1
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawSlopers()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        gbTorsoFile = bReturnVal
                    ' Blouse: torso, then optional sleeve, collar, pocket and facing pieces, each
                    ' on its own CAD control and written to its own file.
                    Case 2
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawBlouse()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        If bReturnVal Then
                            gbTorsoFile = True
                        End If
                        ' Sleeve styles 22, 23 and 24 take the cuff route instead of DrawSleeve;
                        ' 27 and 49 give no sleeve file at all.
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23, 24
                                gActiveCAD = CADSleeve
                                ' The cuff is drawn only when SleeveCuff > 0, but CreateBlocks and
                                ' the save below run either way, so Sleeve.pat is written and
                                ' gbSleeveFile raised from whatever CADSleeve holds even when no
                                ' cuff was drawn.
                                If udtStyle.SleeveCuff > 0 Then
                                    DrawSleeveCuff()
                                End If
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bReturnVal Then
                                    gbSleeveFile = True
                                End If
                            Case 27, 49
                                'Do nothing
                            Case Else
                                ' Style 0 means no sleeve, and gbComboFacing also suppresses the
                                ' separate sleeve. Example: style 5 with gbComboFacing False draws
                                ' and saves a sleeve; the same style with gbComboFacing True saves
                                ' nothing and leaves gbSleeveFile untouched.
                                If (udtStyle.SleeveStyle > 0) And (gbComboFacing = False) Then
                                    gActiveCAD = CADSleeve
                                    DrawSleeve()
                                    CreateBlocks(gActiveCAD)
                                    bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                    If bReturnVal Then
                                        gbSleeveFile = True
                                    End If
                                End If
                        End Select
                        ' Only a positive CollarStyle makes a blouse collar, whereas the other
                        ' garment types test CollarStyle <> 0, so a negative value draws a collar
                        ' for them but not for a blouse.
                        If udtStyle.CollarStyle > 0 Then
                            gActiveCAD = CADCollar
                            DrawCollar()
                            CreateBlocks(gActiveCAD)
                            bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                            If bReturnVal Then
                                gbCollarFile = True
                            End If
                        End If
                        ' Any one of the nine pocket fields being positive is enough; a single
                        ' DrawPocket call and a single Pocket.pat serve every pocket selected.
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                        ' A style text of Victorian skips facings entirely; any other text,
                        ' including an empty one, goes on to the neckline test.
                        Select Case udtStyleText.UStyle
                            Case "Victorian"
                            Case Else
                                ' giComponentFlag switches to 2 for facing pieces and is put back
                                ' to 1, with gActiveCAD on CADTorso, once the branch ends, so
                                ' later code finds the torso active whichever pieces were drawn.
                                giComponentFlag = 2
                                gActiveCAD = CADFacing
                                ' The front neckline picks the facing: 11 and 12 get none, 8 back
                                ' neckline facings, 14 a band neck facing, 20 and 21 back neckline
                                ' facings unless the back neckline is 8 or 9, and every other
                                ' value the general DrawFacing unless UClosure is 7.
                                Select Case udtStyle.FNeckline
                                    Case 11, 12
                                    Case 8
                                        BackNecklineFacings()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 14
                                        BandNeckFacing()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 20, 21
                                        ' Example: FNeckline 20 with BNeckline 9 makes no facing
                                        ' and leaves gbFacingFile unchanged; with BNeckline 3 the
                                        ' back neckline facings are drawn and saved.
                                        If (udtStyle.BNeckline <> 8) And (udtStyle.BNeckline <> 9) Then
                                            BackNecklineFacings()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                    Case Else
                                        ' Closure 7 suppresses the general facing, so those styles
                                        ' get no Facing.pat from this route.
                                        If (udtStyle.UClosure <> 7) Then
                                            DrawFacing()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                End Select
                        End Select
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                    ' Dress: bodice on CADTorso, then sleeve, collar, a skirt on CADLower, pocket
                    ' and facing, in that order.
                    Case 3
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawDressBodice()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        If bReturnVal Then
                            gbTorsoFile = True
                        End If
                        Select Case udtStyle.SleeveStyle
                            ' Same sleeve rules as the blouse, except that only 27 skips the
                            ' sleeve, so style 49 falls to Case Else and is drawn when no combined
                            ' facing is set.
                            Case 22, 23, 24
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then
                                    DrawSleeveCuff()
                                End If
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bReturnVal Then
                                    gbSleeveFile = True
                                End If
                            Case 27
                                'Do nothing
                            Case Else
                                If (udtStyle.SleeveStyle > 0) And (gbComboFacing = False) Then
                                    gActiveCAD = CADSleeve
                                    DrawSleeve()
                                    CreateBlocks(gActiveCAD)
                                    bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                    If bReturnVal Then
                                        gbSleeveFile = True
                                    End If
                                End If
                        End Select
                        ' Unlike the blouse, the dress collar is drawn with giComponentFlag = 2,
                        ' and any non-zero CollarStyle qualifies.
                        If udtStyle.CollarStyle <> 0 Then
                            giComponentFlag = 2
                            gActiveCAD = CADCollar
                            DrawCollar()
                            CreateBlocks(gActiveCAD)
                            bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                            If bReturnVal Then
                                gbCollarFile = True
                            End If
                        End If
                        ' The skirt is always drawn for a dress, with component flag 5 on
                        ' CADLower, and saved to Lower.pat, which OpenStyle places after the
                        ' collar.
                        giComponentFlag = 5
                        gActiveCAD = CADLower
                        DrawDressSkirt()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                        If bReturnVal Then
                            gbLowerFile = True
                        End If
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                        ' Facing selection matches the blouse: Victorian skips it, otherwise the
                        ' front neckline decides.
                        Select Case udtStyleText.UStyle
                            Case "Victorian"
                            Case Else
                                giComponentFlag = 2
                                gActiveCAD = CADFacing
                                Select Case udtStyle.FNeckline
                                    Case 11, 12
                                    Case 8
                                        BackNecklineFacings()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 14
                                        BandNeckFacing()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 20, 21
                                        If (udtStyle.BNeckline <> 8) And (udtStyle.BNeckline <> 9) Then
                                            BackNecklineFacings()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                    Case Else
                                        If (udtStyle.UClosure <> 7) Then
                                            DrawFacing()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                End Select
                        End Select
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                    ' Jacket: only sleeve styles 22 and 23 take the cuff route here; 24 falls
                    ' through to the style-text check in Case Else.
                    Case 4
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawJacket()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        If bReturnVal Then
                            gbTorsoFile = True
                        End If
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then
                                    DrawSleeveCuff()
                                End If
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bReturnVal Then
                                    gbSleeveFile = True
                                End If
                            Case 27
                                'Do nothing
                            Case Else
                                ' Warm Up and Poncho jackets take the cuff route for every other
                                ' sleeve style, including 0, so Sleeve.pat is saved for them even
                                ' when SleeveCuff is 0 and nothing was drawn on CADSleeve.
                                Select Case udtStyleText.UStyle
                                    Case "Warm Up", "Poncho"
                                        gActiveCAD = CADSleeve
                                        If udtStyle.SleeveCuff > 0 Then
                                            DrawSleeveCuff()
                                        End If
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                        If bReturnVal Then
                                            gbSleeveFile = True
                                        End If
                                    Case Else
                                        If (udtStyle.SleeveStyle > 0) And (gbComboFacing = False) Then
                                            gActiveCAD = CADSleeve
                                            DrawSleeve()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                            If bReturnVal Then
                                                gbSleeveFile = True
                                            End If
                                        End If
                                End Select
                        End Select
                        If udtStyle.CollarStyle <> 0 Then
                            gActiveCAD = CADCollar
                            DrawCollar()
                            CreateBlocks(gActiveCAD)
                            bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                            If bReturnVal Then
                                gbCollarFile = True
                            End If
                        End If
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                        ' Jackets have no Victorian exception: the facing is always chosen from
                        ' the front neckline.
                        giComponentFlag = 2
                        gActiveCAD = CADFacing
                        Select Case udtStyle.FNeckline
                            Case 11, 12
                            Case 8
                                BackNecklineFacings()
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                If bReturnVal Then
                                    gbFacingFile = True
                                End If
                            Case 14
                                BandNeckFacing()
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                If bReturnVal Then
                                    gbFacingFile = True
                                End If
                            Case 20, 21
                                If (udtStyle.BNeckline <> 8) And (udtStyle.BNeckline <> 9) Then
                                    BackNecklineFacings()
                                    CreateBlocks(gActiveCAD)
                                    bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                    If bReturnVal Then
                                        gbFacingFile = True
                                    End If
                                End If
                            Case Else
                                If (udtStyle.UClosure <> 7) Then
                                    DrawFacing()
                                    CreateBlocks(gActiveCAD)
                                    bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                    If bReturnVal Then
                                        gbFacingFile = True
                                    End If
                                End If
                        End Select

                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                    ' Jumpsuit: drawn on CADTorso with component 1, with the blouse's sleeve
                    ' rules, so 27 and 49 are both skipped.
                    Case 5
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawJumpsuit()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        If bReturnVal Then
                            gbTorsoFile = True
                        End If
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23, 24
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then
                                    DrawSleeveCuff()
                                End If
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bReturnVal Then
                                    gbSleeveFile = True
                                End If
                            Case 27, 49
                                'Do nothing
                            Case Else
                                If (udtStyle.SleeveStyle > 0) And (gbComboFacing = False) Then
                                    gActiveCAD = CADSleeve
                                    DrawSleeve()
                                    CreateBlocks(gActiveCAD)
                                    bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                    If bReturnVal Then
                                        gbSleeveFile = True
                                    End If
                                End If
                        End Select
                        If udtStyle.CollarStyle <> 0 Then
                            gActiveCAD = CADCollar
                            DrawCollar()
                            CreateBlocks(gActiveCAD)
                            bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                            If bReturnVal Then
                                gbCollarFile = True
                            End If
                        End If
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                        ' For jumpsuits, Overalls as well as Victorian skip the facing step.
                        Select Case udtStyleText.UStyle
                            Case "Victorian", "Overalls"
                            Case Else
                                giComponentFlag = 2
                                gActiveCAD = CADFacing
                                Select Case udtStyle.FNeckline
                                    Case 11, 12
                                    Case 8
                                        BackNecklineFacings()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 14
                                        BandNeckFacing()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 20, 21
                                        If (udtStyle.BNeckline <> 8) And (udtStyle.BNeckline <> 9) Then
                                            BackNecklineFacings()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                    Case Else
                                        If (udtStyle.UClosure <> 7) Then
                                            DrawFacing()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                End Select
                        End Select
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                    ' Pants: only the lower piece and an optional pocket; no sleeve, collar or
                    ' facing is attempted.
                    Case 6
                        giComponentFlag = 5
                        gActiveCAD = CADLower
                        DrawPants()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                        If bReturnVal Then
                            gbLowerFile = True
                        End If
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                        ' Leaves the lower control active, since pants have no torso piece.
                        gActiveCAD = CADLower
                    ' Sheath: the dress sequence without the skirt, and only sleeve style 27 skips
                    ' the sleeve.
                    Case 7
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                        DrawSheath()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
                        If bReturnVal Then
                            gbTorsoFile = True
                        End If
                        Select Case udtStyle.SleeveStyle
                            Case 22, 23, 24
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then
                                    DrawSleeveCuff()
                                End If
                                CreateBlocks(gActiveCAD)
                                bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                If bReturnVal Then
                                    gbSleeveFile = True
                                End If
                            Case 27
                                'Do nothing
                            Case Else
                                If (udtStyle.SleeveStyle > 0) And (gbComboFacing = False) Then
                                    gActiveCAD = CADSleeve
                                    DrawSleeve()
                                    CreateBlocks(gActiveCAD)
                                    bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                                    If bReturnVal Then
                                        gbSleeveFile = True
                                    End If
                                End If
                        End Select
                        If udtStyle.CollarStyle <> 0 Then
                            gActiveCAD = CADCollar
                            DrawCollar()
                            CreateBlocks(gActiveCAD)
                            bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                            If bReturnVal Then
                                gbCollarFile = True
                            End If
                        End If
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            If bReturnVal Then
                                gbPocketFile = True
                            End If
                        End If
                        Select Case udtStyleText.UStyle
                            Case "Victorian"
                            Case Else
                                giComponentFlag = 2
                                gActiveCAD = CADFacing
                                Select Case udtStyle.FNeckline
                                    Case 11, 12
                                    Case 8
                                        BackNecklineFacings()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 14
                                        BandNeckFacing()
                                        CreateBlocks(gActiveCAD)
                                        bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                        If bReturnVal Then
                                            gbFacingFile = True
                                        End If
                                    Case 20, 21
                                        If (udtStyle.BNeckline <> 8) And (udtStyle.BNeckline <> 9) Then
                                            BackNecklineFacings()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                    Case Else
                                        If (udtStyle.UClosure <> 7) Then
                                            DrawFacing()
                                            CreateBlocks(gActiveCAD)
                                            bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                                            If bReturnVal Then
                                                gbFacingFile = True
                                            End If
                                        End If
                                End Select
                        End Select
                        giComponentFlag = 1
                        gActiveCAD = CADTorso
                    ' Skirt: lower piece plus optional pocket; here gbPocketFile takes the save
                    ' result directly, so a failed pocket save clears it.
                    Case 8
                        giComponentFlag = 5
                        gActiveCAD = CADLower
                        DrawSkirt()
                        CreateBlocks(gActiveCAD)
                        bReturnVal = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
                        If bReturnVal Then
                            gbLowerFile = True
                        End If
                        If (udtStyle.Pocket1 > 0) Or (udtStyle.Pocket2 > 0) Or (udtStyle.Pocket3 > 0) Or
                       (udtStyle.Pocket4 > 0) Or (udtStyle.Pocket5 > 0) Or (udtStyle.Pocket6 > 0) Or
                       (udtStyle.Pocket7 > 0) Or (udtStyle.Pocket8 > 0) Or (udtStyle.LPocket > 0) Then
                            gActiveCAD = CADPocket
                            DrawPocket()
                            bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                            gbPocketFile = bReturnVal
                        End If
                        ' As with pants, the lower control is left active at the end.
                        gActiveCAD = CADLower
                End Select
            End If

        Catch excep As Exception
            ' Any exception stops the remaining pieces and is reported by GeneralError under this
            ' method's name; files already saved and flags already raised stay as they are.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, excep)
        End Try

    End Sub

    ''' <summary>
    ''' Assembles the saved piece files into CADAll as one layout. Before each merge, if CADAll
    ''' already holds something, everything is selected and zoomed to, and GetCurrentZoomBP supplies
    ''' a point whose X plus one becomes the merge X. Each piece therefore lands one drawing unit
    ''' past that point of what is already placed. It relies on the gb...File flags set by
    ''' CreatePatternFiles rather than checking whether the files exist.
    ''' </summary>
    Friend Sub OpenStyle()

        Dim sDXFName As String
        ' Only the X of ptCurrentZoom1 is used; ptCurrentZoom2 receives the other zoom point and
        ' is ignored.
        Dim ptCurrentZoom1 As Point2d = Nothing
        Dim ptCurrentZoom2 As Point2d = Nothing
        ' ptOffset.Y is never assigned, so every piece is merged on the same Y and only X
        ' advances; the first piece into an empty CADAll is merged at ptOffset's starting X.
        Dim ptOffset As Point2d = Nothing
        Dim bReturnCode As Boolean

        Try


            ' The combined control becomes active and is cleared, so repeated calls start from an
            ' empty layout instead of adding to the previous one.
            gActiveCAD = CADAll
            gActiveCAD.ClearDrawing()

            ' Accessories merge Torso.pat and then the pocket, other types all their pieces, each
            ' only when its flag is set. They go in
            ' the fixed order torso, sleeve, collar, lower, pocket, facing, and that is their
            ' order along X in the layout.
            If giGarmentType = 9 Then

                If Not CADAll.IsDrawingEmpty Then
                    bReturnCode = CADAll.SelectAll()
                    CADAll.ZoomSelectedTool()
                    GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                    ' Example: if the zoom point's X is 24.5 after the torso is placed, the next
                    ' piece is merged at X = 25.5.
                    ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                    ptOffset.X = ptCurrentZoom1.X
                End If
                sDXFName = gsSystemPath & "\Contents\Torso.pat"
                ' When gbTorsoFile is False the torso is skipped, and the pocket below becomes the
                ' first piece in the row.
                If gbTorsoFile Then CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)

                ' The pocket offset is measured after the torso merge, so the pocket sits to the
                ' right of the torso.
                If gbPocketFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Pocket.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

            Else

                ' For the other garment types the six flags are checked in turn; a piece whose
                ' flag is False is skipped and the next one takes its place in the row.
                If gbTorsoFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Torso.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

                ' Clears the selection made while measuring, once per piece slot whether or not
                ' that piece was merged.
                bReturnCode = CADAll.DeSelectAll()

                If gbSleeveFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Sleeve.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

                bReturnCode = CADAll.DeSelectAll()

                If gbCollarFile Then

                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Collar.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

                bReturnCode = CADAll.DeSelectAll()

                If gbLowerFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Lower.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

                bReturnCode = CADAll.DeSelectAll()

                If gbPocketFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Pocket.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

                bReturnCode = CADAll.DeSelectAll()

                If gbFacingFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bReturnCode = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(ptCurrentZoom2, ptCurrentZoom1)
                        ptCurrentZoom1.X = ptCurrentZoom1.X + 1
                        ptOffset.X = ptCurrentZoom1.X
                    End If
                    sDXFName = gsSystemPath & "\Contents\Facing.pat"
                    CADAll.MergeDXFWithPoint(sDXFName, ptOffset.X, ptOffset.Y)
                End If

            End If

            ' This final clear also covers the accessories branch, which does no clearing between
            ' its two merges.
            bReturnCode = CADAll.DeSelectAll()
            If gbReleaseMode Then
                ' Runs only in release mode, and only after every piece has been merged, so it
                ' acts on the full layout.
                CADAll.NonOverlapSymbols(2)
            End If
            ' Zooms to the whole layout, and KillTempFiles is called only after every merge above
            ' has read its file.
            CADAll.ZoomAllTool()
            KillTempFiles()

        Catch excep As Exception
            ' A failure part-way leaves CADAll with the pieces merged so far, and the zoom and
            ' KillTempFiles steps are skipped.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, excep)
        End Try

    End Sub
    ''' <summary>
    ''' Prepares the three preview controls and loads the symbol definition libraries for the
    ''' current garment type before building its drawing. CAD2 and CAD3 are cleared, purged of
    ''' erased entities and stripped of unused symbol definitions first. Both then receive the same
    ''' libraries in the same order. Each garment's Get...Drawing routine is called only after its
    ''' libraries are loaded.
    ''' </summary>
    Friend Sub LoadDrawingSymbolFiles()

        Dim sFileName As String

        ' Collection styles are handled outside the Try, so exceptions from
        ' LoadCollectionsDrawingSymbols are not caught by the handler here.
        If udtStyle.IsCollectionStyle Then
            LoadCollectionsDrawingSymbols()
        Else
            Try

                'Set properties of all drawing windows before doing anything else
                CAD1.SetTextHeight(-1, udtText.TextHeight)
                CAD1.SetConstructionPoint(False)
                CAD1.SetPreviewMode(True)
                CAD1.ShowScrollBars(False)
                CAD1.SetHandlePoint(False)

                ' CAD1 is only configured, never cleared or given libraries; CAD2 and CAD3 are
                ' emptied before loading so definitions from a previously shown garment type are
                ' not kept.
                CAD2.ClearDrawing()
                CAD2.PurgeErased()
                CAD2.UnloadUnusedSymbolDefinitions()
                CAD2.SetConstructionPoint(False)

                CAD3.ClearDrawing()
                CAD3.PurgeErased()
                CAD3.UnloadUnusedSymbolDefinitions()
                CAD3.SetConstructionPoint(False)

                ' Display settings for CAD2 and CAD3 are applied after clearing and match those
                ' given to CAD1: text height from udtText, preview mode on, and no construction
                ' points, scroll bars or handle points.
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

                ' gsDrawingsPath is joined directly to each file name, so it must already end with
                ' a path separator; a garment type outside 1 to 9 loads nothing and builds no
                ' drawing.
                Select Case giGarmentType
                    Case 9
                        sFileName = gsDrawingsPath & "BoutiqueAccessories.las"
                        ' Each LoadDXFDefs result overwrites bReturnVal and none is tested, so a
                        ' library that fails to load does not stop the later loads or the drawing
                        ' call.
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetAccessoriesDrawing()
                    Case 1
                        ' The sloper needs only its own library.
                        sFileName = gsDrawingsPath & "SloperSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetSloperDrawing()
                    Case 2
                        ' Blouse, dress and sheath load the same twelve libraries in the same
                        ' order.
                        sFileName = gsDrawingsPath & "TopSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "NecklineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "CollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SkirtSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "HemlineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetBlouseDrawing()
                    Case 3
                        sFileName = gsDrawingsPath & "TopSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "NecklineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "CollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SkirtSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "HemlineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetDressDrawing()
                    Case 4
                        ' Jacket uses the blouse's library list.
                        sFileName = gsDrawingsPath & "TopSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "NecklineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "CollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SkirtSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "HemlineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetJacketDrawing()
                    Case 5
                        ' Jumpsuit mixes top and pant libraries: PantSymbols and PantHemlines take
                        ' the place of SkirtSymbols and HemlineSymbols.
                        sFileName = gsDrawingsPath & "TopSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PantSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PantHemlines.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "NecklineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "CollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetJumpsuitDrawing()
                    Case 6
                        ' Pants load four libraries, with no top, neckline, collar or sleeve sets.
                        sFileName = gsDrawingsPath & "PantSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PantHemlines.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetPantsDrawing()
                    Case 7
                        sFileName = gsDrawingsPath & "TopSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "NecklineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "CollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "RaglanCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "LapelCollarSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SleeveCuffSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SkirtSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "HemlineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetSheathDrawing()
                    Case 8
                        ' Skirts load the skirt, dart, hemline, pocket and sideseam libraries,
                        ' with no top or collar sets.
                        sFileName = gsDrawingsPath & "SkirtSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "DartSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "HemlineSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "PocketSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        sFileName = gsDrawingsPath & "SideseamSymbols.las"
                        bReturnVal = CAD2.LoadDXFDefs(sFileName)
                        bReturnVal = CAD3.LoadDXFDefs(sFileName)
                        GetSkirtDrawing()
                End Select


            Catch excep As Exception
                ' A load that throws skips the remaining loads and the Get...Drawing call; the
                ' error is reported under this method's name.
                Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                GeneralError(ProcName, excep)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Prints the combined layout in retail mode. If the global seam allowance is zero and the
    ''' no-seams reminder is enabled, the user is asked through Reminders, and printing goes ahead
    ''' only when the answer is 2. The layout is saved to a temporary &lt;StyleName&gt;.pat under
    ''' Contents. frmPrint.CADAll is then configured from udtPrint and prints that file, and the
    ''' temporary file is deleted afterwards.
    ''' </summary>
    Friend Sub PrintStyle()

        Dim sFileName As String = ""

        Try

            ' The help page is produced even when printing is later skipped.
            GeneratePrintScreenHelpHTML()

            ' Example: SeamAll 0.0 with PrintNoSeams on shows reminder 4 and prints only if
            ' Reminders(2) returns 2; SeamAll 0.625 skips the prompt and sets iResponse to 2
            ' directly.
            If udtSetting.SeamAll = 0.0# And udtReminders.PrintNoSeams Then
                udtReminders.Reminder = 4
                iResponse = Reminders(2)
            Else
                iResponse = 2
            End If

            ' Outside retail mode nothing is saved, configured or printed, and sFileName stays
            ' empty.
            If gbRetailMode Then
                If iResponse = 2 Then

                    ' An empty layout is not saved and PrintFile is given an empty name; sFileName
                    ' stays empty, so nothing is deleted afterwards.
                    If Not frmPrint.CADAll.IsDrawingEmpty Then
                        ' The file name comes straight from StyleName, so that name must be usable
                        ' as a file name; the save result is not checked before printing.
                        sFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
                        frmPrint.CADAll.SaveLAS(sFileName)
                    Else
                        sFileName = String.Empty
                    End If

                    ' Print scale is reset to 0 in udtPrint before being passed on, so each print
                    ' starts from that scale whatever was stored before.
                    udtPrint.PrintScale = 0
                    frmPrint.CADAll.SetPrintHelpFile(gsPrintHelpHTML)
                    frmPrint.CADAll.SetRestorePrintFolder(gsReprintsPath)
                    frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                    frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                    frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
                    frmPrint.CADAll.SetPrintSetup(True)
                    frmPrint.CADAll.EnablePrintScale(True)
                    frmPrint.CADAll.EnableTileSelect(True)
                    frmPrint.CADAll.EnablePieceSelect(True)
                    If udtPrint.PrintMarks Then
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                    End If
                    frmPrint.CADAll.PrintFile(sFileName)
                End If
            End If

            ' Because sFileName starts empty, nothing is deleted when not in retail mode or when
            ' the reminder answer was not 2; if an exception occurs before this point the
            ' temporary file stays in Contents.
            If sFileName <> String.Empty Then
                Kill(sFileName)
            End If

        Catch excep As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, excep)
        End Try

    End Sub
    ''' <summary>
    ''' Prints an existing file, sPrintFileName, with the same settings as PrintStyle, but with the
    ''' reprint flag set and without generating the help page or saving the current layout. Printing
    ''' only happens in retail mode, yet the scale reset and KillTempFiles run either way.
    ''' </summary>
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)

        Try

            ' The scale is reset in udtPrint even when not in retail mode.
            udtPrint.PrintScale = 0

            If gbRetailMode Then
                frmPrint.CADAll.SetRestorePrintFolder(gsReprintsPath)
                frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
                frmPrint.CADAll.SetPrintSetup(True)
                frmPrint.CADAll.EnablePrintScale(True)
                frmPrint.CADAll.EnableTileSelect(True)
                frmPrint.CADAll.EnablePieceSelect(True)
                If udtPrint.PrintMarks Then
                    frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                End If
                ' SetReprint(True) is made just before PrintFile and is the one setting PrintStyle
                ' does not make.
                frmPrint.CADAll.SetReprint(True)
                frmPrint.CADAll.PrintFile(sPrintFileName)
            End If

            ' KillTempFiles runs after the print call returns, whether or not anything was
            ' printed.
            KillTempFiles()

        Catch excep As Exception
            ' Exceptions skip KillTempFiles and are reported through GeneralError under this
            ' method's name.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, excep)
        End Try

    End Sub

End Module
