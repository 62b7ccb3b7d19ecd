' Carries out the actions behind the docker panels: grouping a selection into a named symbol,
' changing entity type, colour, width and style, copying, saving symbol files, rotating, scaling,
' editing text, placing notches at a distance along a chain, tagging reference lines and summing
' selected lengths. Input comes from docker text boxes or from parameters, and messages go through
' CustomBox. Several handlers walk the CAD selection with FirstSelected and NextSelected, edit
' each entity through gActiveCAD, redraw, then close or hide the docker and clear the user tool.
' Shared globals carry data between calls: gdpP0 is the reference point, gTempEHandles holds the
' chain that LocatePointOnMultipleObjects walks, and gdNTDist passes its result back to
' NotchesEvent.
Imports CADEngineCameo
Imports BelneVo.modSYSCADMouseEvents
Imports BelneVo.modNotchTools
Imports BelneVo.modCalculations
Imports BelneVo.modUtilities
Imports BelneVo.modDisplayMessages
Imports BelneVo.modErrorCodes
Imports BelneVo.modGlobals
Imports BelneVo.modStructures
Imports BelneVo.modFormSettings
Imports BelneVo.modControlArrays
Imports BelneVo.modMiscFunctions
Imports BelneVo.modEnvironmentSettings
Imports BelneVo.modCBPlus
Imports BelneVo.modMisc
Imports BelneVo.modCameoCommands
Imports BelneVo.modSymbolTools
Imports BelneVo.modToolSelection
Imports BelneVo.modFunctionCalls
Imports BelneVo.modAApatterns
Imports BelneVo.modAAConvertXData
Imports BelneVo.modLayers

Module modDockerEvents

    ''' <summary>
    ''' Scratch values shared by every handler for the message text and the CustomBox reply; only
    ''' SaveSymbolEvent acts on the reply.
    ''' </summary>
    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' One colour per entity layer, visible to other modules; SaveSymbolEvent applies
    ''' colInternalLine to every entity it packs into a symbol.
    ''' </summary>
    Friend colBoundary As System.Drawing.Color
    Friend colSewLines As System.Drawing.Color
    Friend colInternalLine As System.Drawing.Color
    Friend colInternalCutOut As System.Drawing.Color
    Friend colDartLeg As System.Drawing.Color
    Friend colGrainLine As System.Drawing.Color
    Friend colFoldline As System.Drawing.Color
    Friend colNotches As System.Drawing.Color
    Friend colSymbols As System.Drawing.Color
    Friend colDrillHole As System.Drawing.Color
    Friend colMirror As System.Drawing.Color
    Friend colGradeLine As System.Drawing.Color
    Friend colStripeLine As System.Drawing.Color
    Friend colPlaidLine As System.Drawing.Color
    Friend colBiasGrainline As System.Drawing.Color

    ''' <summary>
    ''' Turns the current selection into a symbol named sSymName, anchored at gdpP0, and files it on
    ''' layer lLayer. A name that already matches a symbol in the drawing is refused with a message
    ''' and nothing is created. After creation the last entity in the drawing is moved to lLayer,
    ''' and that layer is renamed "Size " followed by sLayerName, so sLayerName "M" gives "Size M".
    ''' </summary>
    Friend Sub NameGroupEvent(ByVal sSymName As String, ByVal sLayerName As String, ByVal lLayer As Long)

        Dim glEHandle As Long = -1

        Try

            ' SelectSymbolsByName returns how many symbols carry the name; any count above zero
            ' means the name is taken.
            If gActiveCAD.SelectSymbolsByName(sSymName) > 0 Then
                sMsg = "Pattern name already exists."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            gActiveCAD.FirstSelected(glEHandle)

            gActiveCAD.SymbolCreate(sSymName, gdpP0.X, gdpP0.Y)
            ' False clears the do-not-explode flag on the new definition, unlike SaveSymbolEvent,
            ' which takes the flag from a check box.
            gActiveCAD.SetDoNotExplodeDef(sSymName, False)

            ' Last repositions glEHandle on the final entity of the drawing, which the code relies
            ' on being the insert SymbolCreate has just added; the layer change applies to that
            ' entity alone.
            gActiveCAD.Last(glEHandle)
            gActiveCAD.SetLayer(glEHandle, lLayer)
            gActiveCAD.SetLayerName(lLayer, "Size " & sLayerName)

            gActiveCAD.RedrawTool()

            ' The docker is closed only on success; after a duplicate name or an exception it
            ' stays open.
            CloseDocker()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the docker's property choices to the selection in up to four passes: a type pass
    ''' that moves entities to layer iCHLayer, then width, style and colour passes, each gated by
    ''' its own flag. The type pass drops from the selection any entity whose kind the target layer
    ''' does not accept, so the later passes only touch what remains. At the end everything is
    ''' deselected, a warning appears if anything was dropped, and the user tool is cleared.
    ''' </summary>
    Friend Sub ChangePropertiesEvent(ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, ByVal iCHLayer As Integer, ByVal iCHColor As System.Drawing.Color, ByVal bChangeColor As Boolean, ByVal bChangeWidth As Boolean, ByVal bChangeStyle As Boolean, ByVal bChangeType As Boolean)

        Dim bResult As Boolean
        Dim glEHandle1 As Long = -1
        Dim lType As Long
        Dim dp1 As Point2d
        Dim bInvalidSelection As Boolean = False
        ' Value written to XData slot 5 as the entity's type code. It starts at 0, and only one
        ' case runs per call, so the Boundary, SewLines, InternalLines, InternalCutOut, DartLeg
        ' and Symbols branches, which never assign it, write 0.
        Dim lSymCt As Integer

        Try

            ' With nothing selected there is nothing to change, so the method stops before any
            ' pass runs.
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select objects to change."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            If bChangeType Then

                ' Each case accepts certain entity kinds for the target layer; an entity of any
                ' other kind is deselected and bInvalidSelection is set so the user is told
                ' afterwards.
                Select Case iCHLayer

                    Case Layers.Boundary

                        bResult = gActiveCAD.First(glEHandle1)
                        ' Only the FirstSelected result drives the loop, so the walk covers the
                        ' current selection from its first member.
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Boundary accepts lines and arcs only; a circle or a point, for
                            ' example, is deselected.
                            If lType <> eKind.LINE_CAMEO And lType <> eKind.ARC_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.SewLines

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            If lType <> eKind.LINE_CAMEO And lType <> eKind.ARC_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.InternalLines

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Internal lines accept the widest set of kinds: lines, circles,
                            ' points and arcs.
                            If lType <> eKind.LINE_CAMEO And lType <> eKind.CIRCLE_CAMEO And lType <> eKind.POINT_CAMEO And lType <> eKind.ARC_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.InternalCutOut

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Cut-outs accept lines, points and arcs, but not circles.
                            If lType <> eKind.LINE_CAMEO And lType <> eKind.POINT_CAMEO And lType <> eKind.ARC_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.DartLeg

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            If lType <> eKind.LINE_CAMEO And lType <> eKind.ARC_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.GrainLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Grain lines may also be symbol inserts; each accepted entity gets
                            ' type code 3 in XData slot 5.
                            If lType <> eKind.LINE_CAMEO And lType <> eKind.SYMBOL_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                lSymCt = 3
                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.FoldLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Fold lines take plain lines only and get type code 2.
                            If lType <> eKind.LINE_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                lSymCt = 2
                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.GradeLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Grade lines accept lines, points and arcs and get type code 8.
                            If lType <> eKind.LINE_CAMEO And lType <> eKind.POINT_CAMEO And lType <> eKind.ARC_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                lSymCt = 8
                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.MirrorLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            If lType <> eKind.LINE_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                ' Mirror lines get their XData from SetMirrorLineXData instead of
                                ' a type code written here; ReferenceLinesEvent uses the same
                                ' helper.
                                SetMirrorLineXData(glEHandle1)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.BiasLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            If lType <> eKind.LINE_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                ' Bias lines likewise get their XData from SetBiasLineXData,
                                ' shared with ReferenceLinesEvent.
                                SetBiasLineXData(glEHandle1)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.DrillHole

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Drill holes must be points; this branch sets no colour or layer
                            ' itself and passes the handle to ChangeDrillHoles instead.
                            If lType <> eKind.POINT_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                bResult = gActiveCAD.GetPoint(glEHandle1, 0&, dp1.X, dp1.Y)

                                ChangeDrillHoles(glEHandle1)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.StripeLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            If lType <> eKind.LINE_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                ' Stripe lines take plain lines only and get type code 4.
                                lSymCt = 4
                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.PlaidLine

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            If lType <> eKind.LINE_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                ' Plaid lines take plain lines only and get type code 5.
                                lSymCt = 5
                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    Case Layers.Symbols

                        bResult = gActiveCAD.First(glEHandle1)
                        bResult = gActiveCAD.FirstSelected(glEHandle1)

                        While bResult
                            lType = gActiveCAD.GetKind(glEHandle1)

                            ' Only symbol inserts may move to the Symbols layer; they get type
                            ' code 0 because this branch never assigns lSymCt.
                            If lType <> eKind.SYMBOL_CAMEO Then
                                bResult = gActiveCAD.SetSelected(glEHandle1, False)
                                bInvalidSelection = True
                            Else
                                If bChangeColor Then gActiveCAD.SetColor(glEHandle1, iCHColor)

                                gActiveCAD.SetLayer(glEHandle1, iCHLayer)

                                bResult = gActiveCAD.SetXData(glEHandle1, 5, lSymCt)
                            End If

                            bResult = gActiveCAD.NextSelected(glEHandle1)
                        End While

                    ' These layers have no branch body, so choosing one changes no entity and
                    ' deselects nothing; only the redraw below runs.
                    Case Layers.Notches

                    Case Layers.Glue

                    Case Layers.Distance

                    Case Layers.Temp

                    Case Layers.Text

                End Select

                gActiveCAD.RedrawTool()

            End If

            ' Width pass over what is still selected. A width of -1 leaves plain entities alone;
            ' otherwise the width set is one more than the chosen value, so 2 is set as 3.
            If bChangeWidth Then
                If gActiveCAD.IsAnythingSelected Then
                    bResult = gActiveCAD.FirstSelected(glEHandle1)

                    While bResult
                        lType = gActiveCAD.GetKind(glEHandle1)

                        ' ChangeSymbolProperties walks the whole selection itself and edits the
                        ' definition of every selected symbol with all the flags it is given, not
                        ' only width.
                        If lType = eKind.SYMBOL_CAMEO Then
                            ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                        Else
                            If iCHWidth <> -1 Then gActiveCAD.SetLineWidth(glEHandle1, iCHWidth + 1)
                        End If

                        bResult = gActiveCAD.NextSelected(glEHandle1)
                    End While
                End If
            End If

            If bChangeStyle Then
                If gActiveCAD.IsAnythingSelected Then
                    bResult = gActiveCAD.FirstSelected(glEHandle1)

                    While bResult
                        lType = gActiveCAD.GetKind(glEHandle1)

                        If lType = eKind.SYMBOL_CAMEO Then
                            ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                        Else
                            ' A style of -1 becomes 0 before it is set on plain entities.
                            If iCHStyle = -1 Then iCHStyle = 0
                            gActiveCAD.SetLineType(glEHandle1, iCHStyle)
                        End If

                        bResult = gActiveCAD.NextSelected(glEHandle1)
                    End While
                End If
            End If

            ' The colour pass also runs without a type change; with one, it colours again the
            ' entities the type pass kept.
            If bChangeColor Then
                bResult = gActiveCAD.FirstSelected(glEHandle1)

                While bResult
                    lType = gActiveCAD.GetKind(glEHandle1)

                    If lType = eKind.SYMBOL_CAMEO Then
                        ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                    Else
                        gActiveCAD.SetColor(glEHandle1, iCHColor)
                    End If

                    bResult = gActiveCAD.NextSelected(glEHandle1)
                End While
            End If

            ' Everything is deselected before the warning, so the message refers to objects
            ' already removed from the selection during the type pass.
            bResult = gActiveCAD.DeSelectAll
            gActiveCAD.RedrawTool()

            If bInvalidSelection Then
                sMsg = "Some objects selected could not be changed.  These objects were deselected."
                iResponse = CustomBox(sMsg, 1)
            End If

            iCHLayer = -1
            iCHColor = System.Drawing.Color.Empty

            ' Clearing glCurrUserTool ends the user tool that started this change.
            glCurrUserTool = 0

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Edits the contents of every selected symbol's definition. For each selected insert it
    ''' switches the engine to that definition with SetDefSection, applies colour, style and width
    ''' to each entity inside through First and Next, then calls SetEntitySection before moving to
    ''' the next selected entity. Width gets the same +1 offset as in the caller, while style is set
    ''' exactly as passed.
    ''' </summary>
    Friend Sub ChangeSymbolProperties(ByVal iCHWidth As Integer, ByVal iCHStyle As Integer, ByVal iCHColor As System.Drawing.Color, ByVal bChangeColor As Boolean, ByVal bChangeWidth As Boolean, ByVal bChangeStyle As Boolean)

        Dim bResult As Boolean
        Dim glEHandle As Long = -1
        Dim sSymName As String
        Dim bFirst As Boolean
        Dim bNext As Boolean
        Dim glEHandle2 As Long = -1

        Try

            bFirst = gActiveCAD.FirstSelected(glEHandle2)

            While bFirst
                sSymName = gActiveCAD.GetSymbolName(glEHandle2)
                ' AndAlso means SetDefSection is only tried for symbol inserts; for any other kind
                ' bResult is False and the inner loop is skipped.
                bResult = (gActiveCAD.GetKind(glEHandle2) = eKind.SYMBOL_CAMEO) AndAlso gActiveCAD.SetDefSection(sSymName)

                bNext = bResult AndAlso gActiveCAD.First(glEHandle)

                While bNext

                    If bChangeColor Then gActiveCAD.SetColor(glEHandle, iCHColor)
                    If bChangeStyle Then gActiveCAD.SetLineType(glEHandle, iCHStyle)
                    If bChangeWidth Then gActiveCAD.SetLineWidth(glEHandle, iCHWidth + 1)

                    bNext = gActiveCAD.Next(glEHandle)
                End While

                ' SetEntitySection runs for every selected entity, symbol or not, so NextSelected
                ' continues in the drawing's entity section rather than inside a definition.
                bResult = gActiveCAD.SetEntitySection()
                bFirst = gActiveCAD.NextSelected(glEHandle2)
            End While

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Starts the engine's interactive copy tool with the number of copies from the docker's CO box
    ''' and tool dialogs switched off. The tool ID is kept in glToolID, and the docker's position is
    ''' stored in udtFormSettings before the docker is hidden.
    ''' </summary>
    Friend Sub CopyObjectsEvent()

        Dim iNumCopies As Integer

        Try

            If frmDocker.txtCO.Text = "" Then
                sMsg = "Copy Objects (CO):  Please enter the number of copies"
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' Implicit conversion from text: "3" gives 3, while text that is not a number raises
            ' an exception that the handler below logs without a dialog.
            iNumCopies = frmDocker.txtCO.Text
            gActiveCAD.CopyTool()
            gActiveCAD.SetUseToolDialogs(False)
            gActiveCAD.SetToolNumCopies(iNumCopies)
            glToolID = gActiveCAD.GetCurrentToolId()
            udtFormSettings.formDockerPt = frmDocker.Location
            frmDocker.Hide()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Packs the selection into a named symbol and writes it as a .sym file in the Patterns\Symbols
    ''' folder under gsSystemPath, so the name "Collar" becomes ...\Patterns\Symbols\Collar.sym. An
    ''' existing file brings up a confirm box, and a reply of 1 cancels. Before the symbol is built,
    ''' every selected entity is moved to the InternalLines layer and given colInternalLine.
    ''' </summary>
    Friend Sub SaveSymbolEvent()

        Dim bResult As Boolean
        Dim glEHandle As Long = -1

        Try

            If frmDockerOB.txtSY.Text = "" Then
                sMsg = "Please enter symbol name."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            Dim sSymName As String = Trim(frmDockerOB.txtSY.Text)

            ' The existence check uses the same path that SaveLAS writes to below, so the prompt
            ' concerns the file that would be replaced.
            If System.IO.File.Exists(gsSystemPath & "\Patterns\Symbols\" & sSymName & ".sym") Then
                sMsg = "Symbol already exists. Overwrite existing symbol?"
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 1 Then Exit Sub
            End If

            bResult = gActiveCAD.FirstSelected(glEHandle)

            Dim iType As Integer = 13
            ' Type code 13 goes into XData slot 5 of the first selected entity only; the recolour
            ' loop starts only if that write succeeded, since it tests the same bResult.
            bResult = gActiveCAD.SetXData(glEHandle, 5, iType)

            While bResult
                gActiveCAD.SetLayer(glEHandle, Layers.InternalLines)
                gActiveCAD.SetColor(glEHandle, colInternalLine)
                bResult = gActiveCAD.NextSelected(glEHandle)
            End While

            ' The engine picks the reference point; the do-not-explode flag follows the docker's
            ' check box.
            bResult = gActiveCAD.SymbolCreateAutoRefPoint(sSymName)
            gActiveCAD.SetDoNotExplodeDef(sSymName, frmDockerOB.chkSY.Checked)

            Dim sPath As String = gsSystemPath & "\Patterns\Symbols\" & sSymName & ".sym"
            bResult = gActiveCAD.SaveLAS(sPath)

            gActiveCAD.RedrawTool()

            CloseDocker()

            ' giUndoLevel is reset to 0 once the symbol has been saved.
            giUndoLevel = 0

            lblCmd.Text = ""

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rotates the selection about gdpP0. A typed angle in the RA box takes priority when it is
    ''' neither blank nor zero; otherwise the preset from iRotateDirection is used, where -1 means
    ''' no preset was picked. The angle passes through DEG2RAD before it reaches RotateSelectedBP.
    ''' </summary>
    Friend Sub RotateByAngleEvent(ByVal iRotateDirection As Integer)

        Dim dRotationAngle As Double = 0

        Try

            ' Comparing the text with 0 converts it to a number, so "0" falls through to the
            ' presets, and non-numeric text raises an exception that the handler logs.
            If frmDocker.txtRA.Text <> "" AndAlso frmDocker.txtRA.Text <> 0 Then
                dRotationAngle = frmDocker.txtRA.Text
            Else
                If iRotateDirection = -1 Then
                    sMsg = "Please enter rotate direction"
                    iResponse = CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    ' A value outside the listed presets leaves the angle at 0, so
                    ' RotateSelectedBP is called with zero.
                    Select Case iRotateDirection
                        Case RotateDirection.Cnt45
                            dRotationAngle = 45
                        Case RotateDirection.Cnt90
                            dRotationAngle = 90
                        Case RotateDirection.Cnt135
                            dRotationAngle = 135
                        Case RotateDirection.Cnt180
                            dRotationAngle = 180
                        Case RotateDirection.Cnt225
                            dRotationAngle = 225
                        Case RotateDirection.Cnt270
                            dRotationAngle = 270
                        Case RotateDirection.Cnt315
                            dRotationAngle = 315
                    End Select
                End If
            End If

            dRotationAngle = DEG2RAD(dRotationAngle)

            ' With nothing selected no rotation happens, but the docker is still closed and the
            ' tool cleared.
            If gActiveCAD.IsAnythingSelected Then RotateSelectedBP(gdpP0, dRotationAngle)

            gActiveCAD.RedrawTool()

            CloseDocker()

            lblCmd.Text = ""

            glCurrUserTool = 0

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Trims the selection to entities on the SewLines layer and warns once if anything was
    ''' dropped. lType holds the layer number here, not the entity kind.
    ''' </summary>
    Friend Sub DeselectInvalidObjects()

        Dim bResult As Boolean
        Dim glEHandle As Long = -1
        Dim lType As Long
        Dim bInvalidSelection As Boolean = False

        Try

            bResult = gActiveCAD.First(glEHandle)
            bResult = gActiveCAD.FirstSelected(glEHandle)

            While bResult
                lType = gActiveCAD.GetLayer(glEHandle)

                If lType <> Layers.SewLines Then
                    bResult = gActiveCAD.SetSelected(glEHandle, False)
                    bInvalidSelection = True
                End If

                bResult = gActiveCAD.NextSelected(glEHandle)
            End While

            If bInvalidSelection Then
                sMsg = "Seam allowances can only be added to sew lines.  Some objects were deselected."
                iResponse = CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the engine's current type, colour, width and style through handle -1 rather than a
    ''' specific entity, records them in Obj and mirrors them in the sb editors. The layer always
    ''' equals the type number, and the width is set one higher than the chosen value, as in
    ''' ChangePropertiesEvent.
    ''' </summary>
    Friend Sub PropertiesEvent(ByVal sType As String, ByVal TempType As Integer, ByVal TempColor As System.Drawing.Color, ByVal TempWidth As Integer, ByVal TempStyle As Integer)

        Try

            Obj.Type = TempType
            Obj.Color = TempColor
            Obj.Width = TempWidth
            Obj.Style = TempStyle
            Obj.Layer = TempType
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
            gActiveCAD.SetLineType(-1, Obj.Style)
            sbcboType.EditValue = sType
            sbColorEdit.EditValue = Obj.Color
            sbcboWidth.EditValue = Obj.Width
            sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Scales the selection by percentages typed in the SZ0 box for X and the SZ1 box for Y:
    ''' shrinking subtracts the percentage from 100 and growing adds it, so 20 gives a factor of 0.8
    ''' or 1.2. The centre comes from the first selected entity alone and is written into the shared
    ''' gdpP0 before ScaleSelectedBP scales about it.
    ''' </summary>
    Friend Sub ScaleEvent(ByVal iScaleDirection As Integer)

        Dim dpScale As Point2d
        Dim glEHandle As Long = -1

        Try

            ' A direction other than SmallerX or GrowX leaves both factors of dpScale at zero.
            Select Case iScaleDirection
                Case Display.SmallerX
                    dpScale.X = (100 - frmDocker.txtSZ0.Text) / 100
                    dpScale.Y = (100 - frmDocker.txtSZ1.Text) / 100
                Case Display.GrowX
                    dpScale.X = (100 + frmDocker.txtSZ0.Text) / 100
                    dpScale.Y = (100 + frmDocker.txtSZ1.Text) / 100
            End Select

            ' gdpScaleValues keeps the raw percentages, not the factors, whichever direction was
            ' chosen.
            gdpScaleValues.X = frmDocker.txtSZ0.Text
            gdpScaleValues.Y = frmDocker.txtSZ1.Text

            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.FirstSelected(glEHandle)
                Dim glType As Long = gActiveCAD.GetKind(glEHandle)
                gActiveCAD.ComputeCenter(glEHandle, gdpP0.X, gdpP0.Y)
                ScaleSelectedBP(gdpP0, dpScale)
                gActiveCAD.RedrawTool()
            End If

            CloseDocker()

            lblCmd.Text = ""

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Hands control back from the docker to the command loop: clears gbDockerSelect, hides the
    ''' docker, restores the previous user tool and lets ProcessCameoCommands act on it.
    ''' </summary>
    Friend Sub SelectionEvent()

        gbDockerSelect = False

        frmDocker.Hide()

        glCurrUserTool = glPrevUserTool

        ProcessCameoCommands()

    End Sub

    ''' <summary>
    ''' Finds the point dDistance along a chain of iCount lines or arcs held in gTempEHandles. The
    ''' walk starts from whichever end of the chain touches gdpP0: an endpoint of entity 0 walks
    ''' forwards, an endpoint of the last entity walks backwards. Each entity shorter than the
    ''' remaining distance is subtracted and dpStart moves to its far end; the first entity long
    ''' enough goes to LocatePt with the remainder. With lengths 10 and 15 and distance 12, entity 0
    ''' uses 10 and LocatePt measures 2 along entity 1.
    ''' </summary>
    Friend Sub LocatePointOnMultipleObjects(ByVal iCount As Integer, ByVal dDistance As Double, ByRef dpReturn As Point2d)

        Dim glType As Long
        Dim dpStart As Point2d
        Dim dpPreviousStart As Point2d
        Dim dpPreviousEnd As Point2d
        Dim dpStartEnd As Point2d
        Dim i As Integer
        Dim dLength As Double = 0
        Dim dRemainingDistance As Double
        Dim dLengthToCheck As Double
        ' 0 means gdpP0 touches neither end of the chain; then no walk happens, i stays 0, and
        ' LocatePt measures the full distance along entity 0 from gdpP0.
        Dim iStart As Integer = 0

        dRemainingDistance = dDistance
        dpStart.X = gdpP0.X
        dpStart.Y = gdpP0.Y

        glType = gActiveCAD.GetKind(gTempEHandles(0))

        If glType = eKind.LINE_CAMEO Then
            ' For an arc, indices 0 and 2 are the two ends used for matching, and index 1 is kept
            ' in dpStartEnd as the third point LENGTHOFARC needs.
            GetPointBP(gTempEHandles(0), 0, dpPreviousStart)
            GetPointBP(gTempEHandles(0), 1, dpPreviousEnd)
        ElseIf glType = eKind.ARC_CAMEO Then
            GetPointBP(gTempEHandles(0), 0, dpPreviousStart)
            GetPointBP(gTempEHandles(0), 1, dpStartEnd)
            GetPointBP(gTempEHandles(0), 2, dpPreviousEnd)
        End If

        ' Endpoints are compared after rounding to three decimals, so points that differ only past
        ' the third decimal count as the same joint.
        If Math.Round(dpPreviousStart.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpPreviousStart.Y, 3) = Math.Round(gdpP0.Y, 3) Then
            iStart = 1 'Start at the beginning
        ElseIf Math.Round(dpPreviousEnd.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpPreviousEnd.Y, 3) = Math.Round(gdpP0.Y, 3) Then
            iStart = 1 'Start at the beginning
        Else
            glType = gActiveCAD.GetKind(gTempEHandles(iCount - 1))

            If glType = eKind.LINE_CAMEO Then
                GetPointBP(gTempEHandles(iCount - 1), 0, dpPreviousStart)
                GetPointBP(gTempEHandles(iCount - 1), 1, dpPreviousEnd)
            ElseIf glType = eKind.ARC_CAMEO Then
                GetPointBP(gTempEHandles(iCount - 1), 0, dpPreviousStart)
                GetPointBP(gTempEHandles(iCount - 1), 1, dpStartEnd)
                GetPointBP(gTempEHandles(iCount - 1), 2, dpPreviousEnd)
            End If

            If Math.Round(dpPreviousStart.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpPreviousStart.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iStart = 2 'Start at the end
            ElseIf Math.Round(dpPreviousEnd.X, 3) = Math.Round(gdpP0.X, 3) And Math.Round(dpPreviousEnd.Y, 3) = Math.Round(gdpP0.Y, 3) Then
                iStart = 2 'Start at the end
            End If
        End If

        Select Case iStart

            Case 1

                For i = 0 To iCount - 1
                    glType = gActiveCAD.GetKind(gTempEHandles(i))

                    If glType = eKind.LINE_CAMEO Then
                        GetPointBP(gTempEHandles(i), 0, dpPreviousStart)
                        GetPointBP(gTempEHandles(i), 1, dpPreviousEnd)
                        dLength = LINELENGTH(dpPreviousStart, dpPreviousEnd)
                    ElseIf glType = eKind.ARC_CAMEO Then
                        GetPointBP(gTempEHandles(i), 0, dpPreviousStart)
                        GetPointBP(gTempEHandles(i), 2, dpPreviousEnd)
                        GetPointBP(gTempEHandles(i), 1, dpStartEnd)
                        dLength = LENGTHOFARC(dpPreviousStart, dpStartEnd, dpPreviousEnd)
                    End If

                    dLengthToCheck = dLength

                    ' Strictly greater: a distance equal to an entity's length stops on that
                    ' entity, so a point exactly at a joint lands at the end of the earlier
                    ' entity.
                    If dRemainingDistance > dLengthToCheck Then
                        ' The far end is whichever endpoint is not the current dpStart, so
                        ' entities in the chain may point either way.
                        If Math.Round(dpPreviousStart.X, 3) = Math.Round(dpStart.X, 3) And Math.Round(dpPreviousStart.Y, 3) = Math.Round(dpStart.Y, 3) Then
                            dpStart.X = dpPreviousEnd.X
                            dpStart.Y = dpPreviousEnd.Y
                        Else
                            dpStart.X = dpPreviousStart.X
                            dpStart.Y = dpPreviousStart.Y
                        End If

                        dRemainingDistance -= dLength
                    Else
                        Exit For
                    End If

                Next i

            Case 2

                ' The backward walk reads endpoints in reverse index order; the far-end test below
                ' still handles entities pointing either way.
                For i = iCount - 1 To 0 Step -1
                    glType = gActiveCAD.GetKind(gTempEHandles(i))

                    If glType = eKind.LINE_CAMEO Then
                        GetPointBP(gTempEHandles(i), 1, dpPreviousStart)
                        GetPointBP(gTempEHandles(i), 0, dpPreviousEnd)
                        dLength = LINELENGTH(dpPreviousStart, dpPreviousEnd)
                    ElseIf glType = eKind.ARC_CAMEO Then
                        GetPointBP(gTempEHandles(i), 2, dpPreviousStart)
                        GetPointBP(gTempEHandles(i), 0, dpPreviousEnd)
                        GetPointBP(gTempEHandles(i), 1, dpStartEnd)
                        dLength = LENGTHOFARC(dpPreviousStart, dpStartEnd, dpPreviousEnd)
                    End If

                    dLengthToCheck = dLength

                    If dRemainingDistance > dLengthToCheck Then
                        If Math.Round(dpPreviousStart.X, 3) = Math.Round(dpStart.X, 3) And Math.Round(dpPreviousStart.Y, 3) = Math.Round(dpStart.Y, 3) Then
                            dpStart.X = dpPreviousEnd.X
                            dpStart.Y = dpPreviousEnd.Y
                        Else
                            dpStart.X = dpPreviousStart.X
                            dpStart.Y = dpPreviousStart.Y
                        End If

                        dRemainingDistance -= dLength
                    Else
                        Exit For
                    End If
                Next i

        End Select

        ' After an Exit For, i is the index of the entity that holds the point. dRemainingDistance
        ' is measured along it from dpStart. When the distance exceeds the whole chain, i is one
        ' past the last entity walked, and the last entity is used again from its near end.
        If i < 0 Or i > iCount - 1 Then
            i = If(i < 0, 0, iCount - 1)
            dRemainingDistance += dLength
            If Math.Round(dpPreviousStart.X, 3) = Math.Round(dpStart.X, 3) And Math.Round(dpPreviousStart.Y, 3) = Math.Round(dpStart.Y, 3) Then
                dpStart = dpPreviousEnd
            Else
                dpStart = dpPreviousStart
            End If
        End If
        LocatePt(gTempEHandles(i), dpStart, dRemainingDistance, dpReturn)

        ' Only tool 2150 publishes the result: the start point on the chosen entity goes to gdpP1,
        ' the entity to glEHandle0 and the distance left along it to gdNTDist, which NotchesEvent
        ' reads back.
        If glCurrUserTool = 2150 Then
            gdpP1.X = dpStart.X
            gdpP1.Y = dpStart.Y
            glEHandle0 = gTempEHandles(i)
            gdNTDist = dRemainingDistance
        End If

        ' The current tool becomes the previous one and is then cleared, so the tool finishes once
        ' the point is found.
        glPrevUserTool = glCurrUserTool
        glCurrUserTool = 0
        frmEdit.lblCmd.Text = ""

    End Sub

    ''' <summary>
    ''' Applies the docker's text settings to selected text entities. Each setting is used only when
    ''' filled in: a colour other than white, a font name, a height or a rotation. Entities of other
    ''' kinds are skipped but stay selected, and every text entity in the selection is moved to the
    ''' Text layer even when no setting is given.
    ''' </summary>
    Friend Sub TextChangeEvent()

        Dim bResult As Boolean
        Dim glEHandle As Long = -1
        Dim glType As Long
        Dim bChangeColor As Boolean = False
        Dim bChangeHeight As Boolean = False
        Dim bChangeFont As Boolean = False
        Dim bChangeRotation As Boolean = False

        Try

            ' White in the colour editor counts as no colour chosen.
            If frmDocker.cboTEColorEdit.Color <> Color.White Then
                udtText.TextColor = frmDocker.cboTEColorEdit.Color
                bChangeColor = True
            End If

            If frmDocker.cboTEChangeFont.Text <> "" Then
                udtText.FontName = Trim(frmDocker.cboTEChangeFont.Text)
                bChangeFont = True
            End If

            If frmDocker.cboTEChangeHeight.Text <> "" Then
                ' The typed height is divided by udtGlobal.dUnits, so with dUnits 2 an entry of 10
                ' becomes 5.
                udtText.TextHeight = frmDocker.cboTEChangeHeight.Text / udtGlobal.dUnits
                bChangeHeight = True
            End If

            If frmDocker.txtTEChangeRotation.Text <> "" Then
                udtText.TextAngle = frmDocker.txtTEChangeRotation.Text
                ' The typed rotation is converted with ToRadians before it is stored and applied.
                udtText.TextAngle = gActiveCAD.ToRadians(udtText.TextAngle)
                bChangeRotation = True
            End If

            bResult = gActiveCAD.First(glEHandle)
            bResult = gActiveCAD.FirstSelected(glEHandle)

            While bResult
                glType = gActiveCAD.GetKind(glEHandle)

                If glType = eKind.TEXT_CAMEO Then
                    If bChangeFont Then gActiveCAD.SetTextFont(glEHandle, udtText.FontName)
                    If bChangeHeight Then gActiveCAD.SetTextHeight(glEHandle, udtText.TextHeight)
                    If bChangeRotation Then gActiveCAD.SetTextAngle(glEHandle, udtText.TextAngle)
                    If bChangeColor Then gActiveCAD.SetColor(glEHandle, udtText.TextColor)
                    gActiveCAD.SetLayer(glEHandle, Layers.Text)
                End If

                bResult = gActiveCAD.NextSelected(glEHandle)
            End While

            glToolID = 0
            glCurrUserTool = 0

            CloseDocker()

            lblCmd.Text = ""

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a notch of type iNTType at a distance along the picked edge. Depth and distance are
    ''' always required; width is required for every type except 0. The distance is divided by
    ''' udtGlobal.dUnits, the point is located along one entity or along a chain, and then the
    ''' matching Draw routine runs with depth, width and distance.
    ''' </summary>
    Friend Sub NotchesEvent(ByVal iNTType As Integer)

        Dim dNTDepth As Double
        Dim dNTWidth As Double = 0
        Dim dNTDist As Double
        Dim bResult As Boolean
        Dim iCount As Integer
        Dim dpReturn As Point2d

        ' -1 means no notch type was picked in the docker.
        If iNTType = -1 Then
            sMsg = "Please select the notch type."
            iResponse = CustomBox(sMsg, 1)
            Exit Sub
        End If

        ' A missing depth or distance shows a message, and the Else branches skip the rest without
        ' an Exit Sub.
        If frmDockerOB.txtNTDepth.Text = "" Then
            sMsg = "Please enter a notch depth."
            iResponse = CustomBox(sMsg, 1)
        Else
            ' This method has no exception handler, so text that cannot convert raises an
            ' exception to the caller.
            dNTDepth = frmDockerOB.txtNTDepth.Text

            If iNTType <> 0 Then
                If frmDockerOB.txtNTWidth.Text = "" Then
                    sMsg = "Please enter a notch width."
                    iResponse = CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    dNTWidth = frmDockerOB.txtNTWidth.Text
                End If
            End If

            If frmDockerOB.txtNTDist.Text = "" Then
                sMsg = "Please enter the distance."
                iResponse = CustomBox(sMsg, 1)
            Else
                dNTDist = frmDockerOB.txtNTDist.Text / udtGlobal.dUnits
                ' GetSortedEntityCounter gives the number of entities in the picked chain: one
                ' means measuring along glEHandle0 from gdpP0, more means walking gTempEHandles,
                ' and zero skips locating altogether.
                iCount = GetSortedEntityCounter()

                If iCount = 1 Then
                    LocatePt(glEHandle0, gdpP0, dNTDist, dpReturn)
                ElseIf iCount > 1 Then
                    LocatePointOnMultipleObjects(iCount, dNTDist, dpReturn)
                    ' After a chain walk, the distance passed to the Draw routines is the
                    ' remainder along the entity where the point fell, taken from gdNTDist.
                    dNTDist = gdNTDist
                End If

                bResult = gActiveCAD.DeSelectAll 'Always deselect all

                ' A type not listed here draws nothing, but the redraw and the disabling of the
                ' Apply button still happen.
                Select Case iNTType
                    Case NotchType.Slit
                        DrawSlitNotch(dNTDepth, dNTDist)
                    Case NotchType.TNotch
                        DrawTNotch(dNTDepth, dNTWidth, dNTDist)
                    Case NotchType.UNotch
                        DrawUNotch(dNTDepth, dNTWidth, dNTDist)
                    Case NotchType.VNotch
                        DrawVNotch(dNTDepth, dNTWidth, dNTDist)
                    Case NotchType.Castle
                        DrawCastleNotch(dNTDepth, dNTWidth, dNTDist)
                End Select

                gActiveCAD.RedrawTool()

                frmDockerOB.cmdNTApply.Enabled = False
                frmEdit.lblCmd.Text = ""
            End If
        End If

    End Sub

    Friend Sub UnAlignEvent()

        Try

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Tags the first selected entity as a mirror, do-not-copy or bias line; any further selected
    ''' entities are left unchanged. An iRefLine outside these three tags nothing, but the redraw
    ''' and deselect still run.
    ''' </summary>
    Friend Sub ReferenceLinesEvent(ByVal iRefLine As Integer)

        Dim glEHandle As Long = -1

        Try

            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select object."
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            gActiveCAD.FirstSelected(glEHandle)

            Select Case iRefLine

                Case RefLine.Mirror
                    SetMirrorLineXData(glEHandle)

                Case RefLine.DoNotCopy
                    SetDoNotCopyXData(glEHandle)

                Case RefLine.Bias
                    SetBiasLineXData(glEHandle)

            End Select

            gActiveCAD.RedrawTool()
            ' The selection is cleared after the redraw on every path that gets past the selection
            ' check.
            gActiveCAD.DeSelectAll()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the summed length of all selected entities, reported per udtGlobal.iUnits: 0 returns
    ''' the raw engine total and 1 multiplies it by udtGlobal.dUnits, the reverse of the division
    ''' applied to typed text heights and notch distances. Lengths 3 and 4 with dUnits 2 give 7 or
    ''' 14. Any other iUnits value, or an exception before the assignment, returns 0.
    ''' </summary>
    Friend Function GetEntityLength() As Double

        ' Though Static, the total is reset on every call, so each result covers only the current
        ' selection.
        Static dTotalLength As Double = 0
        Dim dEntity As Double = 0
        Dim bResult As Boolean
        Dim glEHandle As Long = -1

        Try

            dTotalLength = 0
            bResult = gActiveCAD.First(glEHandle)
            bResult = gActiveCAD.FirstSelected(glEHandle)

            While bResult
                gActiveCAD.EntityLength(glEHandle, dEntity)
                dTotalLength += dEntity
                bResult = gActiveCAD.NextSelected(glEHandle)
            End While

            Select Case udtGlobal.iUnits
                Case 0
                    GetEntityLength = dTotalLength
                Case 1
                    GetEntityLength = dTotalLength * udtGlobal.dUnits
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function

End Module
