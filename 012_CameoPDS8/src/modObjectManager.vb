''' <summary>
''' Drives the object-manager docker: which layer controls are usable, the size list, and selection
''' by shared property.
''' </summary>
Module modObjectManager
    ' New function for controlling Object Manager Starting version 6.0.15
    Friend Sub SetObjectManager()

        ' First is Default, enabled always on startup.
        frmDockerOB.chkOM0.Enabled = gActiveCAD.GetLayerHasData(1)
        ' The select button checks the same layer as its checkbox, so the pair is always enabled
        ' or disabled together.
        frmDockerOB.cmdOMSelect0.Enabled = gActiveCAD.GetLayerHasData(1)

        ' Control numbers do not follow layer numbers. Each checkbox and select pair is tied to
        ' the layer passed here, so chkOM1 and cmdOMSelect1 follow layer 14.
        frmDockerOB.chkOM1.Enabled = gActiveCAD.GetLayerHasData(14)
        frmDockerOB.cmdOMSelect1.Enabled = gActiveCAD.GetLayerHasData(14)

        frmDockerOB.chkOM2.Enabled = gActiveCAD.GetLayerHasData(8)
        frmDockerOB.cmdOMSelect2.Enabled = gActiveCAD.GetLayerHasData(8)

        frmDockerOB.chkOM3.Enabled = gActiveCAD.GetLayerHasData(11)
        frmDockerOB.cmdOMSelect3.Enabled = gActiveCAD.GetLayerHasData(11)

        frmDockerOB.chkOM4.Enabled = gActiveCAD.GetLayerHasData(40)
        frmDockerOB.cmdOMSelect4.Enabled = gActiveCAD.GetLayerHasData(40)

        frmDockerOB.chkOM5.Enabled = gActiveCAD.GetLayerHasData(7)
        frmDockerOB.cmdOMSelect5.Enabled = gActiveCAD.GetLayerHasData(7)

        frmDockerOB.chkOM15.Enabled = gActiveCAD.GetLayerHasData(17)
        frmDockerOB.cmdOMSelect15.Enabled = gActiveCAD.GetLayerHasData(17)

        frmDockerOB.chkOM14.Enabled = gActiveCAD.GetLayerHasData(6)
        frmDockerOB.cmdOMSelect14.Enabled = gActiveCAD.GetLayerHasData(6)

        frmDockerOB.chkOM6.Enabled = gActiveCAD.GetLayerHasData(49)
        frmDockerOB.cmdOMSelect6.Enabled = gActiveCAD.GetLayerHasData(49)

        frmDockerOB.chkOM7.Enabled = gActiveCAD.GetLayerHasData(4)
        frmDockerOB.cmdOMSelect7.Enabled = gActiveCAD.GetLayerHasData(4)

        frmDockerOB.chkOM9.Enabled = gActiveCAD.GetLayerHasData(13)
        frmDockerOB.cmdOMSelect9.Enabled = gActiveCAD.GetLayerHasData(13)

        frmDockerOB.chkOM10.Enabled = gActiveCAD.GetLayerHasData(16)
        frmDockerOB.cmdOMSelect10.Enabled = gActiveCAD.GetLayerHasData(16)

        frmDockerOB.chkOM8.Enabled = gActiveCAD.GetLayerHasData(15)
        frmDockerOB.cmdOMSelect8.Enabled = gActiveCAD.GetLayerHasData(15)

    End Sub
    ' New function for populating SizeManager listbox
    Friend Sub LoadSizeManager()
        ' Populate size list
        frmDockerOB.lstSizes.Items.Clear()
        ' Each size lives on its own layer from 50 upward: size index 0 is layer 50 and index 3 is
        ' layer 53. The list is cleared first, so each call rebuilds it instead of appending. With
        ' SizeCount 0 it stays empty.
        For n As Integer = 0 To udtSizeRange.SizeCount - 1

            If gActiveCAD.GetLayerDisplay(CLng(n + 50)) Then
                ' The second argument is the icon index: 8 for a displayed size and 9 for a hidden
                ' one. Items are added in the same order as udtSizeRange.Sizes.
                frmDockerOB.lstSizes.Items.Add("Size " & udtSizeRange.Sizes(n), 8)
            Else
                frmDockerOB.lstSizes.Items.Add("Size " & udtSizeRange.Sizes(n), 9) 'Hidden so set icon accordingly
            End If
        Next n
    End Sub
    ' new function available starting 6.0.1
    Friend Sub SelectionFilter()
        ' The current tool decides which property of the reference entity the selection matches.
        Select Case glCurrUserTool
            ' Every case uses the entity from First as the reference and passes -1 in all filter
            ' positions but the one it matches. Kind goes first, layer second, line type fourth
            ' and line width fifth. The filter is switched on before SelectAll and off after the
            ' redraw, so later selections are not filtered.
            Case MF_ATTACH_BYCOLOR
                Dim vTempHand As Long
                Dim lColor As Long
                Dim bX As Boolean

                'Get an entity on the drawing
                gActiveCAD.First(vTempHand)

                'Set selected as the first item (overwrites existing selection)
                gActiveCAD.FirstSelected(vTempHand)

                'Get the current color of the selected entity
                lColor = gActiveCAD.GetColor(vTempHand)

                'Set Filter
                bX = gActiveCAD.SetSelectionFilter(-1, -1, lColor, -1, -1)

                'Make sure it is filtering
                If bX = True Then gActiveCAD.SetSelectionFilterActive(True)

                'Select all entities
                gActiveCAD.SelectAll()

                'redraw drawing
                gActiveCAD.RedrawTool()

                'Turn off filter
                gActiveCAD.SetSelectionFilterActive(False)
            Case MF_ATTACH_BYLAYER
                Dim vTempHand As Long
                Dim lLayer As Long
                Dim bX As Boolean

                'Get an entity on the drawing
                gActiveCAD.First(vTempHand)

                'Set selected as the first item (overwrites existing selection)
                gActiveCAD.FirstSelected(vTempHand)

                'Get the current layer of the selected entity
                lLayer = gActiveCAD.GetLayer(vTempHand)

                'Set Filter
                bX = gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)

                'Make sure filter is on
                If bX = True Then gActiveCAD.SetSelectionFilterActive(True)

                'Select all entities
                gActiveCAD.SelectAll()

                'redraw drawing
                gActiveCAD.RedrawTool()

                'Turn filter off
                gActiveCAD.SetSelectionFilterActive(False)
            Case MF_ATTACH_BYLINEW
                Dim vTempHand As Long
                Dim lLineW As Long
                Dim bX As Boolean

                'Get an entity on the drawing
                gActiveCAD.First(vTempHand)

                'Set selected as the first item (overwrites existing selection)
                gActiveCAD.FirstSelected(vTempHand)

                'Get the current lineweight of the selected entity
                lLineW = gActiveCAD.GetLineWidth(vTempHand)

                'Set Filter
                bX = gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, lLineW)

                'Make sure filter is on
                If bX = True Then gActiveCAD.SetSelectionFilterActive(True)

                'Select all entities
                gActiveCAD.SelectAll()

                'redraw drawing
                gActiveCAD.RedrawTool()

                'Turn filter off
                gActiveCAD.SetSelectionFilterActive(False)
            Case MF_ATTACH_BYLTYPE
                Dim vTempHand As Long
                Dim lLTyp As Long
                Dim bX As Boolean

                'Get an entity on the drawing
                gActiveCAD.First(vTempHand)

                'Set selected as the first item (overwrites existing selection)
                gActiveCAD.FirstSelected(vTempHand)

                'Get the current linetype of the selected entity
                lLTyp = gActiveCAD.GetLineType(vTempHand)

                'Set filter
                bX = gActiveCAD.SetSelectionFilter(-1, -1, -1, lLTyp, -1)

                'Make sure filter is on
                If bX = True Then gActiveCAD.SetSelectionFilterActive(True)

                'Select all entities
                gActiveCAD.SelectAll()

                'redraw drawing
                gActiveCAD.RedrawTool()

                'Turn off filter
                gActiveCAD.SetSelectionFilterActive(False)
            ' Any other tool leaves the selection unchanged.
            Case Else
        End Select
    End Sub
End Module
