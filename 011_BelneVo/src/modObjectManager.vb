Module modObjectManager

    ''' <summary>
    ''' Enables each checkbox and its select button only when the matching layer holds data, so
    ''' empty layers cannot be toggled or selected. Both controls of a pair query the same layer
    ''' number, so a change to one layer number must be made on both lines.
    ''' </summary>
    Friend Sub SetObjectManager()
        ' Control suffixes neither match layer numbers nor run in layer order. For example,
        ' chkOM14 follows layer 6 and chkOM6 follows layer 49.
        frmDockerOB.chkOM0.Enabled = gActiveCAD.GetLayerHasData(1)
        frmDockerOB.cmdOMSelect0.Enabled = gActiveCAD.GetLayerHasData(1)
        'Visual Design line
        frmDockerOB.chkOM1.Enabled = gActiveCAD.GetLayerHasData(14)
        frmDockerOB.cmdOMSelect1.Enabled = gActiveCAD.GetLayerHasData(14)
        'Annotation
        frmDockerOB.chkOM2.Enabled = gActiveCAD.GetLayerHasData(8)
        frmDockerOB.cmdOMSelect2.Enabled = gActiveCAD.GetLayerHasData(8)
        'Construction lines
        frmDockerOB.chkOM3.Enabled = gActiveCAD.GetLayerHasData(11)
        frmDockerOB.cmdOMSelect3.Enabled = gActiveCAD.GetLayerHasData(11)
        'Dart style
        frmDockerOB.chkOM4.Enabled = gActiveCAD.GetLayerHasData(40)
        frmDockerOB.cmdOMSelect4.Enabled = gActiveCAD.GetLayerHasData(40)
        'Seam allowance line
        frmDockerOB.chkOM5.Enabled = gActiveCAD.GetLayerHasData(7)
        frmDockerOB.cmdOMSelect5.Enabled = gActiveCAD.GetLayerHasData(7)
        'Sewing marks
        frmDockerOB.chkOM15.Enabled = gActiveCAD.GetLayerHasData(17)
        frmDockerOB.cmdOMSelect15.Enabled = gActiveCAD.GetLayerHasData(17)
        'Outside boundary line
        frmDockerOB.chkOM14.Enabled = gActiveCAD.GetLayerHasData(6)
        frmDockerOB.cmdOMSelect14.Enabled = gActiveCAD.GetLayerHasData(6)
        'Style line
        frmDockerOB.chkOM6.Enabled = gActiveCAD.GetLayerHasData(49)
        frmDockerOB.cmdOMSelect6.Enabled = gActiveCAD.GetLayerHasData(49)
        'Grain Line
        frmDockerOB.chkOM7.Enabled = gActiveCAD.GetLayerHasData(4)
        frmDockerOB.cmdOMSelect7.Enabled = gActiveCAD.GetLayerHasData(4)
        'Notches
        frmDockerOB.chkOM9.Enabled = gActiveCAD.GetLayerHasData(13)
        frmDockerOB.cmdOMSelect9.Enabled = gActiveCAD.GetLayerHasData(13)
        'Folds
        frmDockerOB.chkOM10.Enabled = gActiveCAD.GetLayerHasData(16)
        frmDockerOB.cmdOMSelect10.Enabled = gActiveCAD.GetLayerHasData(16)
        'Cutting boundaries
        frmDockerOB.chkOM8.Enabled = gActiveCAD.GetLayerHasData(15)
        frmDockerOB.cmdOMSelect8.Enabled = gActiveCAD.GetLayerHasData(15)

    End Sub 'SetObjectManager

    Friend Sub LoadSizeManager()
        'Starts overall loop
        Dim iCount As Integer
        ' Clearing first keeps repeated calls from duplicating entries, and a SizeCount of 0
        ' leaves the list empty.
        frmDockerOB.lstSizes.Items.Clear()
        For iCount = 0 To udtSizeRange.SizeCount - 1
            ' Size index i lives on layer i + 50, so the sizes occupy layers 50 through 50 +
            ' SizeCount - 1, and the third size, index 2, is read from layer 52. The second
            ' argument to Add is 8 when that layer is displayed and 9 when it is not.
            If gActiveCAD.GetLayerDisplay(iCount + 50) = True Then
                frmDockerOB.lstSizes.Items.Add("Size " & udtSizeRange.Sizes(iCount), 8)
            Else
                frmDockerOB.lstSizes.Items.Add("Size " & udtSizeRange.Sizes(iCount), 9)
            End If
        Next iCount

    End Sub 'LoadSizeManager

    Friend Sub SelectionFilter()
        ' This handle is a local variable, so filtering never changes a handle held anywhere else.
        Dim glEHandle As Long
        Dim lLineType As Long
        Dim lLineWidth As Long
        Dim lKind As Long
        Dim lLayer As Long
        Dim lTool As Long
        glEHandle = -1

        lTool = glCurrUserTool

        ' Tool codes: 4004 matches kind, 4000 layer, 4001 line type and 4002 line width. Any other
        ' tool leaves the selection untouched. In SetSelectionFilter each case fills one slot and
        ' passes -1 in the rest: slot 1 kind, 2 layer, 4 line type, 5 line width.
        Select Case lTool
            Case 4004
                gActiveCAD.First(glEHandle)                ' Go to the first object and get the
                gActiveCAD.FirstSelected(glEHandle)        ' first object selected
                lKind = gActiveCAD.GetKind(glEHandle)      ' Get the Kind of the first object selected
                ' Set the selection filter to search for
                ' objects matching the kind of the first object selected
                gActiveCAD.SetSelectionFilter(lKind, -1, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)  ' Turn on the selection filter
                gActiveCAD.SelectAll()                     ' Call the "select all" function which
                ' uses the selection filter criteria
                gActiveCAD.RedrawTool()
                ' The filter is switched off only after SelectAll and the redraw, so it governs
                ' this one selection and later selections are unfiltered.
                gActiveCAD.SetSelectionFilterActive(False) ' Turn off the selection filter

            Case 4000
                gActiveCAD.First(glEHandle)                ' Go to the first object and get the
                gActiveCAD.FirstSelected(glEHandle)        ' first object selected
                lLayer = gActiveCAD.GetLayer(glEHandle)    ' Get the layer of the first object selected
                ' Set the selection filter to search for
                ' objects matching the layer of the first object selected
                gActiveCAD.SetSelectionFilter(-1, lLayer, -1, -1, -1)
                gActiveCAD.SetSelectionFilterActive(True)  ' Turn on the selection filter
                gActiveCAD.SelectAll()                     ' Call the "select all" function which uses the selection filter criteria
                gActiveCAD.RedrawTool()
                gActiveCAD.SetSelectionFilterActive(False) ' Turn off the selection filter

            Case 4002
                gActiveCAD.First(glEHandle)                 ' Go to the first object and get the
                gActiveCAD.FirstSelected(glEHandle)         ' first object selected
                lLineWidth = gActiveCAD.GetLineWidth(glEHandle)  ' Get the line width of the first object selected
                ' Set the selection filter to search for
                ' objects matching the line width of the first object selected
                gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, lLineWidth)
                gActiveCAD.SetSelectionFilterActive(True) ' Turn on the selection filter
                gActiveCAD.SelectAll()                     ' Call the "select all" function which uses the selection filter criteria
                gActiveCAD.RedrawTool()
                gActiveCAD.SetSelectionFilterActive(False) ' Turn off the selection filter

            Case 4001
                gActiveCAD.First(glEHandle)                 ' Go to the first object and get the
                gActiveCAD.FirstSelected(glEHandle)         ' first object selected
                lLineType = gActiveCAD.GetLineType(glEHandle) ' Get the line type key of the first object selected
                ' Set the selection filter to search for
                ' objects matching the line type key of the first object selected
                gActiveCAD.SetSelectionFilter(-1, -1, -1, lLineType, -1)
                gActiveCAD.SetSelectionFilterActive(True) ' Turn on the selection filter
                gActiveCAD.SelectAll()                     ' Call the "select all" function which uses the selection filter criteria
                gActiveCAD.RedrawTool()
                gActiveCAD.SetSelectionFilterActive(False) ' Turn off the selection filter

        End Select 'glCurrUserTool

    End Sub

End Module
