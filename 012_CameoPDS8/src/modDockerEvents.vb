Imports System.Drawing.Color
Imports CameoPDS8.modStructures
Imports CameoPDS8.modConvertXData
Imports CameoPDS8.modCalculations
Imports CameoPDS8.modFormLoad

Module modDockerEvents
    Dim sMsg As String
    Dim iResponse As Integer = 0

    Friend Sub NameGroupEvent(ByVal sLayerName As String, ByVal lLayer As Long)
        Dim bRetVal As Boolean
        Dim lSymHandle As Long
        Dim lEntHandle As Long = -1

        Try
            Dim iSelected As Integer
            Dim sPatternName As String

            sPatternName = CType(frmDockerOB.txtPatternName, TextBox).Text()

            iSelected = gActiveCAD.SelectSymbolsByName(sPatternName)

            If iSelected > 0 Then
                'pattern name already exists here
                sMsg = "Pattern name already exists."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If

            'get the first
            bRetVal = gActiveCAD.FirstSelected(lEntHandle)

            bRetVal = gActiveCAD.SymbolCreate(sPatternName, gdpP0.X, gdpP0.Y)

            If (bRetVal) Then gActiveCAD.SetDoNotExplodeDef(sPatternName, False)

            bRetVal = gActiveCAD.Last(lEntHandle)

            If bRetVal Then
                'change layer and create layer
                gActiveCAD.SetLayer(lEntHandle, lLayer)
                bRetVal = gActiveCAD.SetLayerName(lLayer, "Size " & sLayerName)

            End If

            gActiveCAD.RedrawTool()
            CloseDocker()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)

        End Try

    End Sub

    Friend Sub ChangePropertiesEvent(iCHWidth As Integer, iCHStyle As Integer, iCHLayer As Integer, iCHColor As Drawing.Color, bChangeColor As Boolean, bChangeWidth As Boolean, bChangeStyle As Boolean, bChangeType As Boolean)

        Dim lEntHandle As Long = -1
        Dim lEntKind As Long
        Dim bRetVal As Boolean
        Dim bInvalid As Boolean
        Dim iSection As Integer = 0
        Dim dp As Point2d

        Try

            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select objects to change."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If (bChangeType) Then

                Select Case iCHLayer
                    Case 1

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While bRetVal

                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                If (lEntKind <> 8) Then
                                    'if object is another object type then deselect it and remove it from the selection set
                                    bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                    'report error
                                    bInvalid = True
                                    'skip the rest
                                    GoTo NextChangeLayer1Object
                                End If
                            End If


                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeLayer1Object:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 14 'Sew Line: layer 14

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                If (lEntKind <> 8) Then
                                    'if object is another object type then deselect it and remove it from the selection set
                                    bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                    'report error
                                    bInvalid = True
                                    'skip the rest
                                    GoTo NextChangeSewLineObject
                                End If
                            End If


                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeSewLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 8 'Internal Line: layer 8

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                If (lEntKind <> 2) Then
                                    If (lEntKind <> 3) Then
                                        If (lEntKind <> 8) Then
                                            'if object is another object type then deselect it and remove it from the selection set
                                            bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                            'report error
                                            bInvalid = True
                                            'skip the rest
                                            GoTo NextChangeInternalLineObject
                                        End If
                                    End If
                                End If
                            End If


                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeInternalLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 11

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                If (lEntKind <> 3) Then
                                    If (lEntKind <> 8) Then
                                        'if object is another object type then deselect it and remove it from the selection set
                                        bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                        'report error
                                        bInvalid = True
                                        'skip the rest
                                        GoTo NextChangeLayer11Object
                                    End If
                                End If
                            End If


                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeLayer11Object:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 40 'Dart Leg: layer 40

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)
                            'need to do a check for the changed objects here

                            If (lEntKind <> 1) Then
                                If (lEntKind <> 8) Then
                                    'if object is another object type then deselect it and remove it from the selection set
                                    bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                    'report error
                                    bInvalid = True
                                    'skip the rest
                                    GoTo NextChangeDartLegObject
                                End If
                            End If

                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeDartLegObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)
                        Loop

                    Case 7 'Grainline: layer 7

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)
                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                If (lEntKind <> 14) Then
                                    'if object is another object type then deselect it and remove it from the selection set
                                    bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                    'report error
                                    bInvalid = True
                                    'skip the rest
                                    GoTo NextChangeGrainlineObject
                                End If
                            End If

                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            iSection = 7
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeGrainlineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)
                        Loop

                    Case 5 'Grade Ref Line: layer 5

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)
                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeGradeRefLineObject

                            End If

                            'if selected object are valid then we change the type

                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            iSection = 5
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeGradeRefLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 49 'Fold Line: layer 49

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)
                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then
                                If (lEntKind <> 3) Then
                                    If (lEntKind <> 8) Then
                                        'if object is another object type then deselect it and remove it from the selection set
                                        bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                        'report error
                                        bInvalid = True
                                        'skip the rest
                                        GoTo NextChangeFoldLineObject
                                    End If
                                End If
                            End If

                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            iSection = 49
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeFoldLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 6 'Mirror Line: layer 6

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)
                        'need to add the xdata MirrorLine in this case
                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then

                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeMirrorLineObject
                            End If

                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)

                            Call SetMirrorLineXData(lEntHandle)

NextChangeMirrorLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 17 'Bias Grainline: layer 17

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)

                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then

                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeBiasLineObject
                            End If

                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)

                            Call SetBiasLineXData(lEntHandle)

NextChangeBiasLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 13 'Drill Hole: layer 13

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)
                            lEntKind = gActiveCAD.GetKind(lEntHandle)
                            'need to do a check for the changed objects here
                            If (lEntKind <> 3) Then

                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeDrillHoleObject

                            End If

                            'if selected object are valid then we change the type
                            bRetVal = gActiveCAD.GetPoint(lEntHandle, 0, dp.X, dp.Y)
                            'call the change drill hole subroutine
                            ChangeDrillHoles(lEntHandle)
NextChangeDrillHoleObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 9  'Notch Line: layer 9

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)
                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then


                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeNotchLineObject
                            End If

                            'if selected object are valid then we change the type

                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            iSection = 9
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeNotchLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 10 'Marker Line: layer 10
                        'just change to marker line type

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)
                            'need to do a check for the changed objects here
                            If (lEntKind <> 1) Then

                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeMarkerLineObject

                            End If
                            'if selected object are valid then we change the type

                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            iSection = 10
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)
NextChangeMarkerLineObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 16 'Symbols

                        bRetVal = gActiveCAD.First(lEntHandle)
                        bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                        Do While (bRetVal)

                            lEntKind = gActiveCAD.GetKind(lEntHandle)
                            'need to do a check for the changed objects here
                            If (lEntKind <> 14) Then
                                'if object is another object type then deselect it and remove it from the selection set
                                bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                                'report error
                                bInvalid = True
                                'skip the rest
                                GoTo NextChangeSymbolObject
                            End If

                            'if selected object are valid then we change the type
                            If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)
                            gActiveCAD.SetLayer(lEntHandle, iCHLayer)
                            bRetVal = gActiveCAD.SetXData(lEntHandle, 5, iSection)

NextChangeSymbolObject:
                            bRetVal = gActiveCAD.NextSelected(lEntHandle)

                        Loop

                    Case 2, 3, 4, 12, 15

                End Select

                gActiveCAD.RedrawTool()

            End If
            'Change Width
            If (bChangeWidth) Then

                'get the first selected object
                If (gActiveCAD.IsAnythingSelected()) Then
                    bRetVal = gActiveCAD.FirstSelected(lEntHandle)
                    Do While (bRetVal)
                        lEntKind = gActiveCAD.GetKind(lEntHandle)

                        If (lEntKind = 14) Then
                            Call ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                        Else

                            If (iCHWidth <> -1) Then gActiveCAD.SetLineWidth(lEntHandle, iCHWidth + 1)

                        End If
                        'get the next selected object
                        bRetVal = gActiveCAD.NextSelected(lEntHandle)
                    Loop
                End If
            End If
            'Change style
            If (bChangeStyle) Then

                'get the first selected object
                If (gActiveCAD.IsAnythingSelected()) Then
                    bRetVal = gActiveCAD.FirstSelected(lEntHandle)
                    Do While (bRetVal)
                        lEntKind = gActiveCAD.GetKind(lEntHandle)

                        If (lEntKind = 14) Then
                            Call ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                        Else
                            'if object is a drill hole or sew line then make sure that iCHStyle has a value
                            If (iCHStyle = -1) Then iCHStyle = 0
                            gActiveCAD.SetLineType(lEntHandle, iCHStyle)
                        End If
                        'get the next selected object
                        bRetVal = gActiveCAD.NextSelected(lEntHandle)
                    Loop
                End If
            End If
            'change object colors
            If (bChangeColor) Then

                bRetVal = gActiveCAD.FirstSelected(lEntHandle)

                Do While (bRetVal)
                    lEntKind = gActiveCAD.GetKind(lEntHandle)

                    If (lEntKind = 14) Then
                        Call ChangeSymbolProperties(iCHWidth, iCHStyle, iCHColor, bChangeColor, bChangeWidth, bChangeStyle)
                    Else
                        gActiveCAD.SetColor(lEntHandle, iCHColor)
                    End If

                    bRetVal = gActiveCAD.NextSelected(lEntHandle)

                Loop

            End If

            'deselect any selected objects.
            bRetVal = gActiveCAD.DeSelectAll()

            gActiveCAD.RedrawTool()

            'display the invalid object warning here
            If (bInvalid) Then
                sMsg = "Some objects selected could not be changed.  These objects were deselected."
                Call CustomBox(sMsg, 1)
            End If

            'reset global variables to nothing

            iCHLayer = -1
            iCHColor = Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try
    End Sub


    Friend Sub ChangeSymbolProperties(iCHWidth As Integer, iCHStyle As Integer, iCHColor As Drawing.Color, bChangeColor As Boolean, bChangeWidth As Boolean, bChangeStyle As Boolean)
        Dim lEntHandle As Long = -1
        Dim sSymbolName As String
        Dim bRetVal As Boolean
        Dim bSectionSet As Boolean
        Dim bRetVal2 As Boolean

        Try

            Dim lSelectHandle As Long = -1
            'get the first object into the definition
            bRetVal2 = gActiveCAD.FirstSelected(lSelectHandle)
            Do While bRetVal2

                'keep selecting until you have no more selected objects

                'get symbol name
                sSymbolName = gActiveCAD.GetSymbolName(lSelectHandle)
                'sets the symbol block as current entity section. only works until block is close,
                'printed to screen or another section is set
                bSectionSet = (gActiveCAD.GetKind(lSelectHandle) = 14) AndAlso gActiveCAD.SetDefSection(sSymbolName)

                'begin processing block
                bRetVal = bSectionSet AndAlso gActiveCAD.First(lEntHandle)
                Do While (bRetVal)
                    'change  (do one at a time)
                    If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, iCHColor)

                    If (bChangeStyle) Then gActiveCAD.SetLineType(lEntHandle, iCHStyle)

                    If (bChangeWidth) Then gActiveCAD.SetLineWidth(lEntHandle, iCHWidth + 1)

                    'get the next item in the symbol
                    bRetVal = gActiveCAD.Next(lEntHandle)
                Loop

                'set section back to the entities section
                bSectionSet = gActiveCAD.SetEntitySection
                'get the next selected entity
                bRetVal2 = gActiveCAD.NextSelected(lSelectHandle)

            Loop

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub

    Friend Sub CopyObjectsEvent()

        Dim iNumCopies As Integer = 0

        Try

            If (CType(frmDocker.txtCO, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str323
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                iNumCopies = CType(CType(frmDocker.txtCO, TextBox).Text, Integer)
            End If

            gActiveCAD.CopyTool()
            gActiveCAD.SetUseToolDialogs(False)
            gActiveCAD.SetToolNumCopies(iNumCopies)

            glToolID = gActiveCAD.GetCurrentToolId()

            'hide the docker with the last position
            udtFormSettings.formDockerPt = frmDocker.Location
            frmDocker.Hide()

            'set the label
            lblCmd.Text = My.Resources.str320

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub DartTransferEvent(iRotateDirection As Integer)

        Try

            If (CType(frmDocker.txtDT, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str406
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If (iRotateDirection = -1) Then
                sMsg = My.Resources.str407
                CustomBox(sMsg, 1)
                Exit Sub
            End If


            If (CheckForSelected()) = True Then

                Dim dDistance As Double = CType(CType(frmDocker.txtDT, TextBox).Text, Double)

                DartTransfer(dDistance, iRotateDirection)
                lblCmd.Text = String.Empty
            Else
                Exit Sub
            End If

            frmDocker.optDT0.Checked = False
            frmDocker.optDT1.Checked = False
            CType(frmDocker.txtDT, TextBox).Text = "100"

            CloseDocker()


        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub SaveSymbolEvent()
        Dim bRetVal As Boolean
        Dim lEntHandle As Long = -1

        Try

            If (CType(frmDockerOB.txtSY, TextBox).Text = String.Empty) Then
                sMsg = "Please enter symbol name."
                CustomBox(sMsg, 1)
                Exit Sub
            End If


            Dim SymbolName As String = Trim(CType(frmDockerOB.txtSY, TextBox).Text())
            Dim msg As String = gsSystemPath + "\Patterns\" & "Symbols\" & SymbolName & ".sym"
            Dim BooleanFileExists As Boolean = System.IO.File.Exists(msg)

            If BooleanFileExists = True Then
                sMsg = "Symbol already exists. Overwrite existing symbol?"
                iResponse = CustomBox(sMsg, 2)
                If iResponse = 1 Then Exit Sub
            End If


            bRetVal = gActiveCAD.FirstSelected(lEntHandle)
            Dim iSection As Integer = 46
            'need to set the layer and color of all objects to what they were before.
            Do While (bRetVal)

                gActiveCAD.SetXData(lEntHandle, 5, iSection)
                gActiveCAD.SetLayer(lEntHandle, 8)

                gActiveCAD.SetColor(lEntHandle, colInternalLine)
                bRetVal = gActiveCAD.NextSelected(lEntHandle)
            Loop

            'create the block
            bRetVal = gActiveCAD.SymbolCreateAutoRefPoint(SymbolName)

            'set donotexplode flag.
            If bRetVal Then
                gActiveCAD.SetDoNotExplodeDef(SymbolName, frmDockerOB.chkSY.Checked)
            End If


            'save the symbol to the system path/Patterns/Symbols path
            Dim sNewSymbol As String = gsSystemPath + "\Patterns\" & "Symbols\" & SymbolName & ".sym"
            bRetVal = gActiveCAD.SaveLAS(sNewSymbol)
            gActiveCAD.RedrawTool()

            CloseDocker()
            giUndoLevel = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try


    End Sub
    Friend Sub LocatePointsEvent(iLocatePointType As Integer)

        Dim dLocateDist As Double

        Try
            Select Case iLocatePointType

                Case 1 'percentage

                    If (CType(frmDocker.txtLP1, TextBox).Text = String.Empty) Then
                        sMsg = My.Resources.str713
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        dLocateDist = CType(CType(frmDocker.txtLP1, TextBox).Text, Double)

                    End If

                Case Else

                    If (CType(frmDocker.txtLP0, TextBox).Text = String.Empty) Then
                        sMsg = My.Resources.str713

                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        'convert it to inches for the drawing
                        dLocateDist = CType(CType(frmDocker.txtLP0, TextBox).Text, Double) / udtGlobal.dUnits
                        gdPrevLocateDist = CType(CType(frmDocker.txtLP0, TextBox).Text, Double)

                    End If

            End Select

            'call the place & add the points
            Call LocatePointTool(dLocateDist, iLocatePointType)

            CloseDocker()

            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub MoveDartPointEvent()

        Try
            Dim iMovement As Double
            If (CType(frmDocker.txtMD, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str805
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                iMovement = CType(CType(frmDocker.txtMD, TextBox).Text, Double) / udtGlobal.dUnits

            End If
            'call the move tool from DesignTools

            MoveDartPoint(iMovement)

            CloseDocker()
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub OffsetEvent(iOFWidth As Integer, iOFStyle As Integer, iOFLayer As Integer, iOFColor As Color)
        Dim dMiOffset As Double
        Dim lObjectID As Long = 0
        Dim lToolID As Long = 0

        Try
            If (CType(frmDocker.txtOF, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str902
                CustomBox(sMsg, 1)
                CType(frmDocker.txtOF, TextBox).Focus()

                Exit Sub
            End If

            gdPrevOffsetDist = CType(CType(frmDocker.txtOF, TextBox).Text, Double)
            'convert to units of the drawing
            dMiOffset = CType(CType(frmDocker.txtOF, TextBox).Text, Double) / udtGlobal.dUnits

            lblCmd.Text = My.Resources.str901

            gActiveCAD.FixedDistOffsetTool(dMiOffset, iOFColor, iOFLayer, iOFStyle, iOFWidth)
            'get the id of the current tool to check if it is still active.
            lToolID = gActiveCAD.GetCurrentToolId()
            'get the state of the tool, is it active or inactive
            lObjectID = gActiveCAD.GetCurrentToolState()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub RadialCopyEvent()

        Dim dCopySpan As Double
        Dim iNumCopies As Integer = 0

        Try

            If (CType(frmDocker.txtRCDeg, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str952
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If (CType(frmDocker.txtRCCopies, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str953
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            dCopySpan = CType(CType(frmDocker.txtRCDeg, TextBox).Text, Double)
            iNumCopies = CType(CType(frmDocker.txtRCCopies, TextBox).Text, Integer)

            gActiveCAD.RadialCopyTool()
            gActiveCAD.SetUseToolDialogs(False)
            gActiveCAD.SetRadCopySpanAngle(dCopySpan)
            gActiveCAD.SetRadCopyNumCopies(iNumCopies)

            glToolID = gActiveCAD.GetCurrentToolId()

            'hide the docker with the last position
            udtFormSettings.formDockerPt = frmDocker.Location
            frmDocker.Hide()

            'set the label
            lblCmd.Text = My.Resources.str951


        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try


    End Sub
    Friend Sub RotateByAngleEvent(iRotateDirection As Integer)
        Dim dRotateDist As Double

        Try

            If (CType(frmDocker.txtRA, TextBox).Text <> String.Empty) AndAlso (CType(CType(frmDocker.txtRA, TextBox).Text, Double) <> 0) Then
                dRotateDist = CType(CType(frmDocker.txtRA, TextBox).Text, Double)
            Else
                If iRotateDirection = -1 Then
                    sMsg = "Please enter rotate direction"
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else

                    Select Case iRotateDirection
                        Case 0
                            dRotateDist = 45

                        Case 1
                            dRotateDist = 90

                        Case 2
                            dRotateDist = 135

                        Case 3
                            dRotateDist = 180

                        Case 4
                            dRotateDist = 225

                        Case 5
                            dRotateDist = 270

                        Case 6
                            dRotateDist = 315
                    End Select
                End If

            End If

            'convert degrees to radians then rotate

            dRotateDist = DEG2RAD(dRotateDist)
            'check for selected objects
            If (gActiveCAD.IsAnythingSelected() = True) Then
                Call RotateSelectedBP(gdpP0, dRotateDist)
            End If

            gActiveCAD.RedrawTool()

            CloseDocker()


        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub RotateByUnitsEvent(iRotateDirection As Integer)
        Dim dRotateUnits As Double
        Dim dRotateDist As Double

        Try

            If (CType(frmDocker.txtRU, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str1115
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                'convert it to the system units to output
                dRotateUnits = CType(CType(frmDocker.txtRU, TextBox).Text, Double) / udtGlobal.dUnits
            End If

            If (iRotateDirection = 1) Then

                'rotate counter-clockwise
                dRotateDist = CalcRotationAngle(dRotateUnits)
                dRotateDist = dRotateDist - dRotateDist - dRotateDist

            ElseIf (iRotateDirection = 0) Then
                'rotate clockwise
                dRotateDist = CalcRotationAngle(dRotateUnits)
            End If

            Call RotateSelectedBP(gdpP0, dRotateDist)
            gActiveCAD.RedrawTool()
            CloseDocker()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub SeamAllowanceEvent(bSeamMitre As Boolean)

        Dim lToolID As Long
        Dim lToolState As Long
        Dim bRetVal As Boolean

        Try

            If Not IsNumeric(frmDocker.txtSL.Text) Then
                sMsg = "Please enter the seam allowance."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            Dim dSLDist As Double = CType(CType(frmDocker.txtSL, TextBox).Text, Double) / udtGlobal.dUnits

            udtGlobal.SeamAll = CType(frmDocker.txtSL, TextBox).Text

            'deselect any selected objects not on a specified layer
            'that is not a symbol
            Call DeselectInvalidObjects()

            gActiveCAD.SetSeamAllowanceLayer(1)

            gActiveCAD.SetSeamAllowanceColor(modLayerConstants.colBoundary)

            gActiveCAD.SetSeamAllowanceLineType(objCameo.CEStyle)
            gActiveCAD.SetSeamAllowanceLineWidth(objCameo.CEWidth + 1)

            bRetVal = gActiveCAD.CreateSeamAllowanceFromSelected(dSLDist, bSeamMitre)

            gActiveCAD.RedrawTool()

            lToolID = gActiveCAD.GetCurrentToolId()
            lToolState = gActiveCAD.GetCurrentToolState()
            bRetVal = gActiveCAD.DeSelectAll()
            CloseDocker()
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)

        End Try

    End Sub
    Friend Sub DeselectInvalidObjects()

        Dim bRetVal As Boolean
        Dim lEntHandle As Long = -1
        Dim iLayer As Long
        Dim bInvalidObject As Boolean

        Try

            bRetVal = gActiveCAD.First(lEntHandle)
            bRetVal = gActiveCAD.FirstSelected(lEntHandle)

            Do While (bRetVal)

                'get the object layer
                iLayer = gActiveCAD.GetLayer(lEntHandle)

                'if the object is not on the sew layer then deselect it.
                If (iLayer <> 14) Then
                    bRetVal = gActiveCAD.SetSelected(lEntHandle, False)
                    bInvalidObject = True
                End If

                bRetVal = gActiveCAD.NextSelected(lEntHandle)
            Loop
            'one or more objects were deselected. warn user of invalid objects.

            If (bInvalidObject) Then
                sMsg = "Seam allowances can only be added to sew lines.  Some objects were deselected."
                Call CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)

        End Try

    End Sub
    Friend Sub SegmentEvent()

        Dim iNumSegments As Integer

        Try
            If (CType(frmDocker.txtSG, TextBox).Text = String.Empty) Then
                sMsg = "Please enter the number of segments."
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                iNumSegments = CType(CType(frmDocker.txtSG, TextBox).Text, Integer)
            End If

            Call SegmentObjects(iNumSegments)

            CloseDocker()
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub FlipSquareLine()

        Dim lEntHandle As Long = -1
        Dim dRotateDist = DEG2RAD(180)

        Try

            gActiveCAD.DeSelectAll()
            gActiveCAD.Last(lEntHandle)
            gActiveCAD.SetSelected(lEntHandle, True)
            If (gActiveCAD.IsAnythingSelected() = True) Then
                Call RotateSelectedBP(gdpP0, dRotateDist)
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)

        End Try

    End Sub
    Friend Sub SquareLineEvent(iRotateDirection As Integer)

        Try
            iRotateDirection = 0 'set iRotateDirection to 0, so always clockwise

            If (CType(frmDocker.txtSQ, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str1302
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            'now convert the text box text to inch
            'get the text from the text box and convert to decimal
            Dim dSQDist As Double
            Dim dRotateDist As Double

            dRotateDist = DEG2RAD(90)
            dSQDist = CType(CType(frmDocker.txtSQ, TextBox).Text, Double) / udtGlobal.dUnits

            'get the second created point
            Call GetPointBP(glEHandle0, 1, gdpP1)
            If (gdpP1.X = gdpP0.X And gdpP1.Y = gdpP0.Y) Then Call GetPointBP(glEHandle0, 0, gdpP1)

            Dim bRetVal0 As Boolean
            'set the last point
            Call Locate(gdpP0, gdpP1, dSQDist, gdpP2)
            Call LinePt(gdpP0, gdpP2, dSQDist, dRotateDist, gdpP2)

            'add the line bp to create the new line point (2)
            Call AddLineBP(gdpP0, gdpP2)
            lblCmd.Text = String.Empty

            bRetVal0 = gActiveCAD.DeSelectAll()

            Select Case udtGlobal.iUnits
                Case 1
                    CType(frmDocker.txtSQ, TextBox).Text = (0.25 * udtGlobal.dUnits).ToString()

                Case Else
                    CType(frmDocker.txtSQ, TextBox).Text = "0.25"
            End Select


        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub PropertiesEvent(ByVal sType As String, ByVal TempType As Integer, ByVal TempColor As Drawing.Color, ByVal TempWidth As Integer, ByVal TempStyle As Integer)

        Try

            'set new obj properties
            Obj.Type = TempType
            Obj.Color = TempColor
            Obj.Width = TempWidth
            Obj.Style = TempStyle
            Obj.Layer = TempType

            gActiveCAD.SetLayer(-1, Obj.Layer)
            'set the color of the current draw style for the access database and for the program
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
            gActiveCAD.SetLineType(-1, Obj.Style)

            'set the line style box to match the current line style
            sbcboType.EditValue = sType
            sbColorEdit.EditValue = Obj.Color
            sbcboWidth.EditValue = Obj.Width
            sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle)

            'save the settings
            Call UpdateDefaultObjectSettings()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try
    End Sub
    Friend Sub ScaleEvent(iScaleDirection As Integer)

        Dim dpScaleFactor As Point2d
        Dim lEntHandle As Long = -1

        Try

            Select Case iScaleDirection

                Case 2 'increase
                    dpScaleFactor.X = (CType(100 + CType(frmDocker.txtSZ0, TextBox).Text, Double) / 100)
                    dpScaleFactor.Y = (CType(100 + CType(frmDocker.txtSZ1, TextBox).Text, Double) / 100)

                Case Else 'decrease
                    dpScaleFactor.X = (CType(100 - CType(frmDocker.txtSZ0, TextBox).Text, Double) / 100)
                    dpScaleFactor.Y = (CType(100 - CType(frmDocker.txtSZ1, TextBox).Text, Double) / 100)

            End Select

            'update the docker values
            gdpScaleValues.X = CType(CType(frmDocker.txtSZ0, TextBox).Text, Double)
            gdpScaleValues.Y = CType(CType(frmDocker.txtSZ1, TextBox).Text, Double)

            If (gActiveCAD.IsAnythingSelected() = True) Then

                Dim eKind As Long
                'both get the same center point
                gActiveCAD.FirstSelected(lEntHandle)
                eKind = gActiveCAD.GetKind(lEntHandle)
                gActiveCAD.ComputeCenter(lEntHandle, gdpP0.X, gdpP0.Y)
                Call ScaleSelectedBP(gdpP0, dpScaleFactor)

                'redraw sketch
                gActiveCAD.RedrawTool()

            End If

            CloseDocker()

            lblCmd.Text = String.Empty


        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub SelectionEvent()

        Try

            gbDockerSelect = False

            'hide the docker with the last position
            udtFormSettings.formDockerPt = frmDocker.Location
            frmDocker.Hide()
            'reset prev user tool
            glCurrUserTool = glPrevUserTool

            Select Case glCurrUserTool

                Case 2053
                    lblCmd.Text = My.Resources.str405
                    ShowDocker()

                Case 2223
                    lblCmd.Text = My.Resources.str1252
                    ShowDocker()

                Case 2226
                    lblCmd.Text = My.Resources.str1243
                    ShowDocker()
                Case Else
                    ProcessCommands()

            End Select

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub SlashSpreadEvent(iSlashDirection As Integer)

        Try
            If (CType(frmDocker.txtSS, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str1253
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If (iSlashDirection = -1) Then
                sMsg = My.Resources.str1254
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            Dim dSSTemp As Double = CType(CType(frmDocker.txtSS, TextBox).Text, Double) / udtGlobal.dUnits
            'call to the slash spread tool
            SlashMove(dSSTemp, iSlashDirection)

            CloseDocker()
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub SlashPivotEvent(ByRef iSlashDirection As Integer)

        Try

            If (CType(frmDocker.txtSV, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str1244
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            If (iSlashDirection = -1) Then
                sMsg = My.Resources.str1245
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            Dim dSVTemp As Double = CType(CType(frmDocker.txtSV, TextBox).Text, Double) / udtGlobal.dUnits

            'call to the slash spread tool
            SlashPivot(dSVTemp, iSlashDirection)

            CloseDocker()
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub TextChangeEvent()

        Dim lEntHandle As Long = -1
        Dim lEntKind As Long
        Dim bRetVal As Boolean
        Dim bChangeColor As Boolean
        Dim bChangeHeight As Boolean
        Dim bChangeRotation As Boolean
        Dim bChangeFont As Boolean

        Try
            'store global values into a structure
            If (frmDocker.cboTEColorEdit.Color <> White) Then
                udtText.TextColor = frmDocker.cboTEColorEdit.Color
                bChangeColor = True
            End If

            If (CType(CType(frmDocker.cboTEChangeFont, DevExpress.XtraEditors.TextEdit).Text, String) <> String.Empty) Then
                udtText.FontName = Trim(CType(frmDocker.cboTEChangeFont, DevExpress.XtraEditors.TextEdit).Text)
                bChangeFont = True

            End If

            If (CType(CType(frmDocker.cboTEChangeHeight, DevExpress.XtraEditors.TextEdit).Text, String) <> String.Empty) Then
                'convert decimal to inches
                udtText.TextHeight = (CType(CType(frmDocker.cboTEChangeHeight, DevExpress.XtraEditors.TextEdit).Text, Double) / udtGlobal.dUnits)
                bChangeHeight = True
            End If

            If (CType(CType(frmDocker.txtTEChangeRotation, TextBox).Text, String) <> String.Empty) Then
                udtText.TextAngle = CType(CType(frmDocker.txtTEChangeRotation, TextBox).Text, Double)
                udtText.TextAngle = gActiveCAD.ToRadians(udtText.TextAngle)
                bChangeRotation = True
            End If


            bRetVal = gActiveCAD.First(lEntHandle)
            bRetVal = gActiveCAD.FirstSelected(lEntHandle)

            Do While (bRetVal)
                lEntKind = gActiveCAD.GetKind(lEntHandle)

                'change the text height and rotation here
                'need to do a check for the changed objects here
                If (lEntKind = 7) Then

                    'if selected object are valid then we change the type
                    If (bChangeFont) Then gActiveCAD.SetTextFont(lEntHandle, udtText.FontName)
                    If (bChangeHeight) Then gActiveCAD.SetTextHeight(lEntHandle, udtText.TextHeight)
                    If (bChangeRotation) Then gActiveCAD.SetTextAngle(lEntHandle, udtText.TextAngle)
                    If (bChangeColor) Then gActiveCAD.SetColor(lEntHandle, udtText.TextColor)
                    gActiveCAD.SetLayer(lEntHandle, 15)
                End If

                bRetVal = gActiveCAD.NextSelected(lEntHandle)
            Loop


            CloseDocker()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub SymbolPlaceEvent()

        Try
            'check for offset if a mulitiple is being placed
            If (CType(CType(frmDockerOB.txtYPCopies, TextBox).Text, Integer) > 1) Then
                If (CType(frmDockerOB.txtYPOffset, TextBox).Text = String.Empty) Then
                    sMsg = My.Resources.str902
                    CustomBox(sMsg, 1)
                    CType(frmDockerOB.txtYPOffset, TextBox).Focus()

                    Exit Sub
                End If

            End If

            Dim sSymbolName As String = CType(frmDockerOB.cboYP, DevExpress.XtraEditors.TextEdit).Text

            gActiveCAD.LoadDXFDefs(gsSystemPath & "\Patterns\" & "Symbols\" & sSymbolName & ".sym")
            glCurrUserTool = 2182
            glClickCount = 0
            gActiveCAD.UserTool(1)

            'set the current Tool ID
            glToolID = gActiveCAD.GetCurrentToolId()

            lblCmd.Text = My.Resources.str1700

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try
    End Sub
    Friend Sub NotchesEvent(iNTType As Integer)

        Dim dNotchWidth As Double
        Dim dNotchDist As Double
        Dim dNotchDepth As Double
        Dim bRetVal As Boolean
        Dim iSelectedEntities As Integer
        Dim dpNotch As Point2d

        Try

            If (iNTType = -1) Then
                sMsg = "Please select the notch type."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If (CType(frmDockerOB.txtNTDepth, TextBox).Text <> String.Empty) Then
                'convert it to inches for the drawing
                dNotchDepth = CType(CType(frmDockerOB.txtNTDepth, TextBox).Text, Double) / udtGlobal.dUnits
            Else
                sMsg = "Please enter a notch depth."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            If (iNTType <> 0) Then
                If (CType(frmDockerOB.txtNTWidth, TextBox).Text <> String.Empty) Then
                    'convert it to inches for the drawing
                    dNotchWidth = CType(CType(frmDockerOB.txtNTWidth, TextBox).Text, Double) / udtGlobal.dUnits
                Else
                    sMsg = "Please enter a notch width."
                    CustomBox(sMsg, 1)
                    Exit Sub
                End If
            End If


            'next check for dist input
            If (CType(frmDockerOB.txtNTDist, TextBox).Text <> String.Empty) Then
                'use dNotchDist as a hold and not to confuse it with the distance from a point.
                dNotchDist = CType(CType(frmDockerOB.txtNTDist, TextBox).Text, Double) / udtGlobal.dUnits
            Else
                sMsg = "Please enter the distance."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'Check for selected entities
            iSelectedEntities = GetSortedEntityCounter()

            If (iSelectedEntities = 1) Then
                'perform a point locate on a single object.
                Call LocatePt(glEHandle0, gdpP0, dNotchDist, dpNotch)

            ElseIf (iSelectedEntities > 1) Then 'need to find nearest location based on nearest intersection
                'if multiples are selected then perform a nearest point locate on object based on nearest intersection
                Call LocatePointOnMultipleObjects(iSelectedEntities, dNotchDist, dpNotch)
                dNotchDist = gdNTDist 'set distance to it.
            End If

            'deselect any selected objects.
            bRetVal = gActiveCAD.DeSelectAll()

            Dim gsgColor As Color = frmDockerOB.cboNTColorEdit.Color
            Dim iNumCopies As Integer = CType(CType(frmDockerOB.cboNTCopies, DevExpress.XtraEditors.TextEdit).Text, Integer)

            'set the line width and type
            gActiveCAD.SetLineWidth(-1, Obj.Width)
            gActiveCAD.SetLineType(-1, 0)

            Select Case iNTType

                Case 0
                    Call DrawSlitNotch(dNotchDepth, dNotchDist, iNumCopies)

                Case 1
                    Call DrawTNotch(dNotchDepth, dNotchWidth, dNotchDist, iNumCopies)

                Case 2
                    Call DrawUNotch(dNotchDepth, dNotchWidth, dNotchDist, iNumCopies)

                Case 3
                    Call DrawVNotch(dNotchDepth, dNotchWidth, dNotchDist, iNumCopies)

                Case 4 'castle
                    Call DrawCastleNotch(dNotchDepth, dNotchWidth, dNotchDist, iNumCopies)

                Case 5 'check right
                    Call DrawRightCheckNotch(dNotchDepth, dNotchWidth, dNotchDist, iNumCopies)
                Case 6 'left check
                    Call DrawLeftCheckNotch(dNotchDepth, dNotchWidth, dNotchDist, iNumCopies)

            End Select

            gActiveCAD.RedrawTool()
            'set the current object properties back
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
            gActiveCAD.SetLineType(-1, Obj.Style)
            frmDockerOB.cmdNTApply.Enabled = False
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub UnAlignEvent()
        Dim bRetVal As Boolean

        Try

            'purge any deleted objects
            bRetVal = gActiveCAD.PurgeErased()

            'check if any objects are selected
            If gActiveCAD.IsAnythingSelected() Then
                Select Case glPrevAlignTool
                    Case 2002, 2003  'both use point 1
                        AlignSelectedBP(gdpAlignPt0, gdpAlignPt3, gdpAlignPt0, gdpAlignPt1)
                    Case Else
                        AlignSelectedBP(gdpAlignPt2, gdpAlignPt3, gdpAlignPt0, gdpAlignPt1)

                End Select

                gbUnAlignSelected = False
                CloseDocker()

                bRetVal = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                lblCmd.Text = String.Empty
            Else
                'warn user that no objects are selected.
                sMsg = "Please select objects to unalign."
                Call CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub ChangeSymbolWidth(lCHWidth As Integer)
        'Change a symbol's width.

        Dim lEntHandle As Long = -1
        Dim sSymbolName As String
        Dim bRetVal As Boolean
        Dim bSectionSet As Boolean
        Dim bRetVal2 As Boolean

        Try
            'now handle symbols in the drawing.
            Dim lSelectHandle As Long = -1
            'get the first object into the definition
            bRetVal2 = gActiveCAD.FirstSelected(lSelectHandle)
            Do While bRetVal2

                'keep selecting until you have no more selected objects

                'get symbol name
                sSymbolName = gActiveCAD.GetSymbolName(lSelectHandle)
                'sets the symbol block as current entity section. only works until block is close,
                'printed to screen or another section is set
                bSectionSet = gActiveCAD.SetDefSection(sSymbolName)

                'begin processing block
                bRetVal = gActiveCAD.First(lEntHandle)
                Do While (bRetVal)

                    gActiveCAD.SetLineWidth(lEntHandle, lCHWidth + 1)

                    'get the next item in the symbol
                    bRetVal = gActiveCAD.Next(lEntHandle)
                Loop

                'set section back to the entities section
                bSectionSet = gActiveCAD.SetEntitySection

                'get the next selected entity
                bRetVal2 = gActiveCAD.NextSelected(lSelectHandle)

            Loop

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try
    End Sub
    Friend Sub FoldOutEvent(iFoldDirection As Integer)

        Try
            If (CType(frmDocker.txtFD, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str454
                CustomBox(sMsg, 1)
                CType(frmDocker.txtFD, TextBox).Focus()
                Exit Sub
            End If

            If (iFoldDirection = -1) Then
                sMsg = "Please select fold out direction"
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            Dim dFoldTemp As Double = CType(CType(frmDocker.txtFD, TextBox).Text, Double) / udtGlobal.dUnits

            CreateFoldOut(dFoldTemp, iFoldDirection)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

        CloseDocker()
        lblCmd.Text = String.Empty

    End Sub
    Friend Sub SpecEvent()

        Try
            If (CType(frmDocker.txtSK, TextBox).Text = String.Empty) Then
                sMsg = "Please enter measurement."
                CustomBox(sMsg, 1)
                CType(frmDocker.txtSK, TextBox).Focus()
                Exit Sub
            End If

            If (CType(frmDocker.txtSKTextHeight, TextBox).Text = String.Empty) Then
                sMsg = "Please enter text height."
                CustomBox(sMsg, 1)
                CType(frmDocker.txtSKTextHeight, TextBox).Focus()
                Exit Sub
            End If

            Dim sSpecMeasurement As String = CType(frmDocker.txtSK, TextBox).Text
            'convert it to inches
            udtText.DimTextHeight = CType(CType(frmDocker.txtSKTextHeight, TextBox).Text, Double) / udtGlobal.dUnits

            gActiveCAD.SetDimTextHeight(-1, udtText.DimTextHeight)
            gActiveCAD.SetDimOverwriteString(-1, sSpecMeasurement)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
    Friend Sub ChangeRefLines(ByVal sSymbolPicked As String, ByVal EHandle As Long)
        Dim iLayer As Long = -1

        Try

            Select Case sSymbolPicked
                Case "GradeRefLine"
                    gActiveCAD.SetLayer(EHandle, 5)
                    gActiveCAD.SetColor(EHandle, colGradeLine)
                    iLayer = 5

                Case "Grainline"
                    gActiveCAD.SetLayer(EHandle, 7)
                    gActiveCAD.SetColor(EHandle, colGrainline)
                    iLayer = 7
                Case "DartLeg"
                    gActiveCAD.SetLayer(EHandle, 40)
                    gActiveCAD.SetColor(EHandle, colDartLeg)
                    iLayer = 40

                Case "FoldLine"
                    gActiveCAD.SetLayer(EHandle, 49)
                    gActiveCAD.SetColor(EHandle, colFoldline)
                    iLayer = 49

                Case "MirrorLine"
                    gActiveCAD.SetLayer(EHandle, 6)
                    gActiveCAD.SetColor(EHandle, colMirrorLine)
                    iLayer = 6

                Case "Bias Grainline"
                    gActiveCAD.SetLayer(EHandle, 17)
                    gActiveCAD.SetColor(EHandle, colBiasGrainline)
                    iLayer = 211


            End Select

            gActiveCAD.SetXData(EHandle, 5, iLayer)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub
    Friend Sub ReferenceLinesEvent(iRefLine As Integer)
        Dim iLayer As Long = -1

        Try

            'if no objects selected then warn user
            If (gActiveCAD.IsAnythingSelected() = False) Then
                sMsg = "Please select object."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If

            'get the first selected object.
            gActiveCAD.FirstSelected(iLayer)


            Select Case iRefLine

                Case 0
                    'mirror lines
                    SetMirrorLineXData(iLayer)
                Case 1
                    'do not copy lines
                    SetDoNotCopyXData(iLayer)
                Case 2
                    'change to bias grain lines
                    SetBiasLineXData(iLayer)
            End Select

            gActiveCAD.RedrawTool()
            gActiveCAD.DeSelectAll()

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub

End Module
