' Writes the cut-pattern files for the collection garment types and prepares the symbol drawings
' shown for them, with the global garment type choosing the branch in both routines.
' CreateCollectionsPatternFiles points gActiveCAD and giComponentFlag at one component's CAD
' object, calls a draw routine, usually runs CreateBlocks, and saves a .pat file under
' gsSystemPath\Contents. Each successful save is recorded in a global flag such as gbTorsoFile.
' LoadCollectionsDrawingSymbols resets the preview controls CAD1 to CAD3, loads symbol definition
' files into CAD2 and CAD3, and only then calls the matching drawing routine. Both routines share
' bReturnVal and send any exception to GeneralError.
Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.PATN
Imports CADEngineCameo.NET.PATNMODES

Module modCollectionsShowAllPatterns
   ''' <summary>
   ''' Scratch result of the most recent SaveLAS or LoadDXFDefs call, shared by both routines; it
   ''' only means something right after the call that set it.
   ''' </summary>
   Private bReturnVal As Boolean

#Region " Create Collections Pattern Files "

   ''' <summary>
   ''' Draws and saves every component the current style needs, torso or lower first and then any
   ''' sleeve, collar, pocket and facing. Success flags are mostly only raised, so a failed save
   ''' leaves an earlier value in place. A garment type with no Case here writes nothing.
   ''' </summary>
   Friend Sub CreateCollectionsPatternFiles()

      Try

         ' This runs before the dispatch so that the SleeveStyle tests further down see the cap
         ' sleeve that a cap armhole implies.
         If udtStyle.ArmholeType = eArmhole.Cap Then
            udtStyle.SleeveStyle = eSleeve.Cap
         End If

         ' Set Last Block created
         Select Case giGarmentType
            ' Historic collections draw only a torso, and the collection name picks one of four
            ' draw routines.
            Case eFamilyType.Collections
               giComponentFlag = eComponent.Torso
               gActiveCAD = CADTorso

               ' Create Collection Patterns
               Select Case udtStyle.CollectionName
                  Case "PMB01"
                     modHistoricPatterns.DrawPMB01()
                  Case "PMB02"
                     modHistoricPatterns.DrawPMB02()
                  Case "PMB03"
                     modHistoricPatterns.DrawPMB03()
                  Case "PMB04"
                     modHistoricPatterns.DrawPMB04()
               End Select

               ' gActiveCAD was set to CADTorso just above. An unmatched collection name draws
               ' nothing, so CreateBlocks and the save are skipped for an empty drawing.
               If Not (gActiveCAD.IsDrawingEmpty()) Then
                  modConvertPatterns.CreateBlocks(gActiveCAD)
               End If
               ' Resetting to False means an empty torso sets gbTorsoFile to False instead of
               ' copying a result left over from an earlier call.
               bReturnVal = False
               If Not (CADTorso.IsDrawingEmpty()) Then
                  bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\torso.pat")
               End If
               gbTorsoFile = bReturnVal
               ' Leaves the torso active for the caller, as the other branches do.
               gActiveCAD = CADTorso

            ' PMB05 always draws, blocks and saves the torso without an emptiness check, then adds
            ' optional pieces. Each optional piece is drawn into its own CAD object and saved to
            ' its own file.
            Case eFamilyType.PMB05
               giComponentFlag = eComponent.Torso
               gActiveCAD = CADTorso
               modCollectionsPatterns.DrawPMB05()

               ' Create Blocks
               modConvertPatterns.CreateBlocks(gActiveCAD)
               ' gbTorsoFile is only raised here and never cleared, so a failed save keeps
               ' whatever value it already had.
               bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
               If bReturnVal Then
                  gbTorsoFile = True
               End If

               ' Should a sleeve be created
               Select Case udtStyleText.UStyle
                  ' These styles never get a sleeve. The empty branch deliberately does nothing,
                  ' and every other style falls to Case Else.
                  Case "Camisole",
                     "Kimono Yoke with Pleats",
                     "Princess Pleats",
                     "Oversized Kimono",
                     "Deep Plunge",
                     "Square Hemline Top"
                  Case Else
                     ' A sleeve needs both a SleeveStyle above None and gbComboFacing off. The Cap
                     ' override at the top of the routine feeds this test.
                     If udtStyle.SleeveStyle > eSleeve.None And Not gbComboFacing Then
                        gActiveCAD = CADSleeve
                        modCollectionsPatterns.CollectionsDrawSleeve()
                        modConvertPatterns.CreateBlocks(gActiveCAD)
                        bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                        If bReturnVal Then gbSleeveFile = True
                     End If
               End Select

               ' Should a collar be created
               If udtStyle.CollarStyle <> eCollar.Style0 Then
                  ' The collar sets giComponentFlag to Collar and leaves it there. The pocket
                  ' below therefore draws with Collar as the flag when a collar was made, and with
                  ' Torso when it was not.
                  giComponentFlag = eComponent.Collar
                  gActiveCAD = CADCollar
                  modCollectionsPatterns.CollectionsDrawCollar()
                  modConvertPatterns.CreateBlocks(gActiveCAD)
                  bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                  If bReturnVal Then
                     gbCollarFile = True
                  End If
               End If

               ' Should a pocket be created
               If udtStyle.Pocket1 > ePocket.None Or udtStyle.Pocket2 > ePocket.None _
                  Or udtStyle.Pocket3 > ePocket.None Or udtStyle.Pocket4 > ePocket.None _
                  Or udtStyle.Pocket5 > ePocket.None Or udtStyle.Pocket6 > ePocket.None _
                  Or udtStyle.Pocket7 > ePocket.None Or udtStyle.Pocket8 > ePocket.None Or udtStyle.LPocket > ePocket.None Then
                  ' Any one of the nine pocket fields above None produces a single pocket file.
                  ' Unlike the other pieces, the pocket drawing is saved without CreateBlocks.
                  gActiveCAD = CADPocket
                  modCollectionsPatterns.CollectionsDrawPocket()
                  bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                  If bReturnVal Then
                     gbPocketFile = True
                  End If
               End If

               ' Should a Facing be created
               Select Case udtStyleText.UStyle
                  ' No facing for these four styles. Deep Plunge, Camisole and Princess Pleats
                  ' also appear in the sleeve exclusion above, but Scoop and Swoop is excluded
                  ' only here.
                  Case "Scoop and Swoop",
                     "Deep Plunge",
                     "Camisole",
                     "Princess Pleats"
                  Case Else
                     ' The facing is drawn with the Collar component flag, not a facing-specific
                     ' one.
                     giComponentFlag = eComponent.Collar
                     gActiveCAD = CADFacing
                     modCollectionsPatterns.CollectionsDrawFacing()
                     modConvertPatterns.CreateBlocks(gActiveCAD)
                     bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                     If bReturnVal Then
                        gbFacingFile = True
                     End If
               End Select

               ' Return to Torso on support all
               giComponentFlag = eComponent.Torso
               ' Restores the torso as the active drawing and component after the optional pieces
               ' have moved them.
               gActiveCAD = CADTorso

            ' A skirt uses CADLower and the Lower component and draws no sleeve, collar or facing.
            ' Only a pocket may be added.
            Case eFamilyType.PMB06               ' Skirt
               giComponentFlag = eComponent.Lower
               gActiveCAD = CADLower
               modCollectionsPatterns.DrawPMB06()

               ' Create Blocks
               modConvertPatterns.CreateBlocks(gActiveCAD)
               ' Lower.pat is saved whether or not the drawing holds anything, since no
               ' IsDrawingEmpty test is made here.
               bReturnVal = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.pat")
               If bReturnVal Then
                  gbLowerFile = True
               End If

               ' Should a pocket be created
               If udtStyle.Pocket1 > ePocket.None Or udtStyle.Pocket2 > ePocket.None _
                  Or udtStyle.Pocket3 > ePocket.None Or udtStyle.Pocket4 > ePocket.None _
                  Or udtStyle.Pocket5 > ePocket.None Or udtStyle.Pocket6 > ePocket.None _
                  Or udtStyle.Pocket7 > ePocket.None Or udtStyle.Pocket8 > ePocket.None Or udtStyle.LPocket > ePocket.None Then
                  gActiveCAD = CADPocket
                  modCollectionsPatterns.CollectionsDrawPocket()
                  bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                  ' Assigned directly, so here a failed save clears gbPocketFile. The other
                  ' branches only ever set it to True.
                  gbPocketFile = bReturnVal
               End If

               ' Return to Lower
               gActiveCAD = CADLower

            ' PMB07 follows the PMB05 sequence with two differences: its sleeve test has no style
            ' exclusion list, and its facing test differs.
            Case eFamilyType.PMB07
               ' Create PMB07 Pattern
               giComponentFlag = eComponent.Torso
               gActiveCAD = CADTorso
               modCollectionsPatterns.DrawPMB07()

               ' Create Blocks
               modConvertPatterns.CreateBlocks(gActiveCAD)
               bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
               If bReturnVal Then
                  gbTorsoFile = True
               End If

               ' With no style filter, for example a "Camisole" PMB07 with SleeveStyle above None
               ' and gbComboFacing off still gets Sleeve.pat, which PMB05 would skip.
               If udtStyle.SleeveStyle > eSleeve.None And Not gbComboFacing Then
                  ' Create Sleeve
                  gActiveCAD = CADSleeve
                  modCollectionsPatterns.CollectionsDrawSleeve()
                  ' Create Blocks
                  modConvertPatterns.CreateBlocks(gActiveCAD)
                  bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                  If bReturnVal Then
                     gbSleeveFile = True
                  End If
               End If

               ' Should a collar be created
               If udtStyle.CollarStyle <> eCollar.Style0 Then
                  giComponentFlag = eComponent.Collar
                  gActiveCAD = CADCollar
                  modCollectionsPatterns.CollectionsDrawCollar()
                  modConvertPatterns.CreateBlocks(gActiveCAD)
                  bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                  If bReturnVal Then
                     gbCollarFile = True
                  End If
               End If

               ' Should a pocket be created
               If udtStyle.Pocket1 > ePocket.None Or udtStyle.Pocket2 > ePocket.None _
                  Or udtStyle.Pocket3 > ePocket.None Or udtStyle.Pocket4 > ePocket.None _
                  Or udtStyle.Pocket5 > ePocket.None Or udtStyle.Pocket6 > ePocket.None _
                  Or udtStyle.Pocket7 > ePocket.None Or udtStyle.Pocket8 > ePocket.None Or udtStyle.LPocket > ePocket.None Then
                  gActiveCAD = CADPocket
                  modCollectionsPatterns.CollectionsDrawPocket()
                  bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                  If bReturnVal Then
                     gbPocketFile = True
                  End If
               End If

               ' Should we create Facing
               Select Case udtStyleText.UStyle
                  ' Only an empty style name skips the facing here. Any named style, including
                  ' ones excluded under PMB05 and PMB08, gets Facing.pat.
                  Case ""
                  Case Else
                     ' Create Facing
                     giComponentFlag = eComponent.Collar
                     gActiveCAD = CADFacing
                     modCollectionsPatterns.CollectionsDrawFacing()
                     ' Create Blocks
                     modConvertPatterns.CreateBlocks(gActiveCAD)
                     bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                     If bReturnVal Then
                        gbFacingFile = True
                     End If
               End Select

               ' Return to Torso on support all
               giComponentFlag = eComponent.Torso
               ' Restores the torso as active after the optional pieces.
               gActiveCAD = CADTorso

            ' PMB08 repeats the PMB05 sequence, except that its sleeve is not filtered by style.
            ' Its facing exclusion list is the same four styles PMB05 uses.
            Case eFamilyType.PMB08
               ' Create PMB08 Pattern
               giComponentFlag = eComponent.Torso
               gActiveCAD = CADTorso
               modCollectionsPatterns.DrawPMB08()

               ' Create Blocks
               modConvertPatterns.CreateBlocks(gActiveCAD)
               bReturnVal = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.pat")
               If bReturnVal Then
                  gbTorsoFile = True
               End If

               ' Same sleeve rule as PMB07: only SleeveStyle and gbComboFacing decide.
               If udtStyle.SleeveStyle > eSleeve.None And Not gbComboFacing Then
                  ' Create Sleeve
                  gActiveCAD = CADSleeve
                  modCollectionsPatterns.CollectionsDrawSleeve()
                  ' Create Blocks
                  modConvertPatterns.CreateBlocks(gActiveCAD)
                  bReturnVal = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.pat")
                  If bReturnVal Then
                     gbSleeveFile = True
                  End If
               End If

               ' Should a collar be created
               If udtStyle.CollarStyle <> eCollar.Style0 Then
                  ' As in the other branches, the Collar flag set here stays in force for the
                  ' pocket drawing that follows.
                  giComponentFlag = eComponent.Collar
                  gActiveCAD = CADCollar
                  modCollectionsPatterns.CollectionsDrawCollar()
                  modConvertPatterns.CreateBlocks(gActiveCAD)
                  bReturnVal = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.pat")
                  If bReturnVal Then
                     gbCollarFile = True
                  End If
               End If

               ' Should a pocket be created
               If udtStyle.Pocket1 > ePocket.None Or udtStyle.Pocket2 > ePocket.None _
                  Or udtStyle.Pocket3 > ePocket.None Or udtStyle.Pocket4 > ePocket.None _
                  Or udtStyle.Pocket5 > ePocket.None Or udtStyle.Pocket6 > ePocket.None _
                  Or udtStyle.Pocket7 > ePocket.None Or udtStyle.Pocket8 > ePocket.None Or udtStyle.LPocket > ePocket.None Then
                  ' The pocket is saved without CreateBlocks, and gbPocketFile only rises on
                  ' success.
                  gActiveCAD = CADPocket
                  modCollectionsPatterns.CollectionsDrawPocket()
                  bReturnVal = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.pat")
                  If bReturnVal Then
                     gbPocketFile = True
                  End If
               End If

               ' Should we create Facing
               Select Case udtStyleText.UStyle
                  ' These four styles skip the facing. All other styles, an empty one included,
                  ' get Facing.pat.
                  Case "Scoop and Swoop", "Deep Plunge", "Camisole", "Princess Pleats"
                  Case Else
                     ' Create Facing
                     giComponentFlag = eComponent.Collar
                     gActiveCAD = CADFacing
                     modCollectionsPatterns.CollectionsDrawFacing()
                     ' Create Blocks
                     modConvertPatterns.CreateBlocks(gActiveCAD)
                     bReturnVal = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.pat")
                     If bReturnVal Then
                        gbFacingFile = True
                     End If
               End Select

               ' Return to Torso on support all
               giComponentFlag = eComponent.Torso
               ' Final restore so callers find the torso active.
               gActiveCAD = CADTorso

         End Select

      Catch ex As Exception
         ' The method name is taken by reflection for the error report. An exception partway
         ' through stops the remaining pieces, but files already saved and flags already raised
         ' stay.
         Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
         GeneralError(sProcName, ex)
      End Try

   End Sub

#End Region

#Region " Load collections drawing symbols "

   ''' <summary>
   ''' Resets the three preview controls, loads the symbol definitions the garment type needs into
   ''' CAD2 and CAD3, and then calls the drawing routine. The loads must come first so that the
   ''' drawing routine runs with the definitions already present.
   ''' </summary>
   Friend Sub LoadCollectionsDrawingSymbols()

      Try

         ' CAD1 only receives display settings; unlike CAD2 and CAD3 it is not cleared and gets no
         ' definitions.
         CAD1.SetTextHeight(-1, udtText.TextHeight)
         CAD1.SetConstructionPoint(False)
         CAD1.SetPreviewMode(True)
         CAD1.ShowScrollBars(False)
         CAD1.SetHandlePoint(False)

         ' Clearing and purging first leaves the earlier definitions unused, so the unload call
         ' can drop symbols from a previously shown garment before new ones load.
         CAD2.ClearDrawing()
         CAD2.PurgeErased()
         CAD2.UnloadUnusedSymbolDefinitions()
         CAD2.SetConstructionPoint(False)

         CAD3.ClearDrawing()
         CAD3.PurgeErased()
         CAD3.UnloadUnusedSymbolDefinitions()
         CAD3.SetConstructionPoint(False)

         ' Display settings are applied after the clear, so the reset above cannot undo them.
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

         Dim sSymbolFile As String

         Select Case giGarmentType
            Case eFamilyType.SketchStyle

               ' gsDrawingsPath is joined straight to the file name, so it must already end with a
               ' separator. gsSystemPath, by contrast, is joined to a path that starts with one.
               sSymbolFile = gsDrawingsPath & "SloperSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Sketch styles use a single sloper symbol file and the general drawing module.
               modDrawings.GetSloperDrawing()

            ' Historic collections take their symbol files from the Historic subfolder: eight
            ' files in all.
            Case eFamilyType.Collections
               ' DRAWINGS FOR COLLECTIONS
               ' Load drawing for model #1
               sSymbolFile = gsDrawingsPath & "Historic\TopSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Foundation definitions
               sSymbolFile = gsDrawingsPath & "Historic\FoundationSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Dart definitions
               sSymbolFile = gsDrawingsPath & "Historic\DartSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Neckline definitions
               sSymbolFile = gsDrawingsPath & "Historic\NecklineSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Sleeve definitions
               sSymbolFile = gsDrawingsPath & "Historic\SleeveSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Skirt definitions
               sSymbolFile = gsDrawingsPath & "Historic\SkirtSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Hemline definitions
               sSymbolFile = gsDrawingsPath & "Historic\HemlineSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Accessories definitions
               sSymbolFile = gsDrawingsPath & "Historic\AccessoriesSymbols.las"
               ' The accessories definitions go into CAD2 only, so CAD3 has no accessory symbols
               ' for this type.
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)

               ' An unmatched collection name leaves the definitions loaded but draws nothing.
               Select Case udtStyle.CollectionName
                  Case "PMB01"
                     modHistoricDrawings.GetPMB01Drawing()
                  Case "PMB02"
                     modHistoricDrawings.GetPMB02Drawing()
                  Case "PMB03"
                     modHistoricDrawings.GetPMB03Drawing()
                  Case "PMB04"
                     modHistoricDrawings.GetPMB04Drawing()
               End Select

            ' The three top-style families share twelve symbol files from the main drawings
            ' folder. The nested Select below then adds files for one type and draws.
            Case eFamilyType.PMB05, eFamilyType.PMB07, eFamilyType.PMB08

               ' Load drawing for model #1
               sSymbolFile = gsDrawingsPath & "TopSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Dart definitions
               sSymbolFile = gsDrawingsPath & "DartSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Neckline definitions
               sSymbolFile = gsDrawingsPath & "NecklineSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Collar definitions
               sSymbolFile = gsDrawingsPath & "CollarSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Raglan Collar definitions
               sSymbolFile = gsDrawingsPath & "RaglanCollarSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Lapel Collar definitions
               sSymbolFile = gsDrawingsPath & "LapelCollarSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Sleeve definitions
               sSymbolFile = gsDrawingsPath & "SleeveSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Sleeve Cuff definitions
               sSymbolFile = gsDrawingsPath & "SleeveCuffSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Pocket definitions
               sSymbolFile = gsDrawingsPath & "PocketSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Skirt definitions
               sSymbolFile = gsDrawingsPath & "SkirtSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Hemline definitions
               sSymbolFile = gsDrawingsPath & "HemlineSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Sideseam definitions
               sSymbolFile = gsDrawingsPath & "SideseamSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)
               ' giGarmentType is tested again so that the extras load before each type's drawing
               ' routine runs. PMB05 needs no extras.
               Select Case giGarmentType
                  Case eFamilyType.PMB05
                     modDrawings.GetPMB05Drawing()
                  Case eFamilyType.PMB07
                     ' Get Color block definitions
                     sSymbolFile = gsDrawingsPath & "ColorBlockSymbols.las"
                     bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
                     bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)
                     modDrawings.GetPMB07Drawing()
                  Case eFamilyType.PMB08
                     ' Get Pant definitions
                     sSymbolFile = gsDrawingsPath & "PantSymbols.las"
                     bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
                     bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

                     ' Get Pant Hemline line definitions
                     sSymbolFile = gsDrawingsPath & "PantHemlines.las"
                     bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
                     bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

                     modDrawings.GetPMB08Drawing()

               End Select

            ' The skirt family loads five files: skirt, dart, hemline, pocket and sideseam
            ' definitions.
            Case eFamilyType.PMB06
               ' Get Skirt definitions
               sSymbolFile = gsDrawingsPath & "SkirtSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Dart definitions
               sSymbolFile = gsDrawingsPath & "DartSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Hemline definitions
               sSymbolFile = gsDrawingsPath & "HemlineSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Pocket definitions
               sSymbolFile = gsDrawingsPath & "PocketSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Get Sideseam definitions
               sSymbolFile = gsDrawingsPath & "SideseamSymbols.las"
               bReturnVal = CAD2.LoadDXFDefs(sSymbolFile)
               bReturnVal = CAD3.LoadDXFDefs(sSymbolFile)

               ' Drawn last, after all five definition files are in CAD2 and CAD3.
               modDrawings.GetPMB06Drawing()

            ' For PMB04 and Accessory the controls are cleared and configured, but no definitions
            ' load and nothing is drawn. PMB04 as a collection name string is handled under
            ' Collections instead.
            Case eFamilyType.PMB04
            Case eFamilyType.Accessory

         End Select

      Catch ex As Exception
         ' Same reporting as above. A failed load partway through leaves the earlier definitions
         ' in place and skips the drawing call.
         Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
         GeneralError(sProcName, ex)
      End Try

   End Sub

#End Region

End Module
