''' <summary>
''' Fills the style settings index TreeView with bold letter headings, each followed by the settings
''' under that letter. The B, D, S and T groups change with the value of udtGlobal.CameoModule,
''' which is read while the tree is built. FillRootNode adds a heading and keeps it in RootNode; the
''' caller then overwrites the heading's tag and image, and FillChildNode1 hangs entries beneath it
''' through that shared field. Nothing clears tvSettings or reads CameoModule again later, so the
''' entries match the value at build time and a second call appends another set.
''' </summary>
Module modStyleSettingsHelpTrees

    ' Style Settings Help trees
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Holds the current letter heading. Every FillChildNode1 call attaches to it, so each entry
    ''' must follow the heading it belongs under.
    ''' </summary>
    Private RootNode As TreeNode = Nothing
    ' **********************************************************************************
    'DESCRIPTION:   Creates the Style Settings Index TreeView
    ' **********************************************************************************
    Friend Sub SetStyleSettingsTree()

        ' The empty tag and image index 2 passed here are overwritten on the following lines.
        FillRootNode(tvSettings, 2, "", "A")
        ' This bold font is derived from tvSettings.Font, like the one FillRootNode set, and
        ' replaces it.
        RootNode.NodeFont = New Font(tvSettings.Font, FontStyle.Bold)
        ' Each heading's tag becomes its own letter, replacing the empty tag set by FillRootNode.
        RootNode.Tag = "A"
        ' A keeps image index 2. Every later heading is given 2 by FillRootNode and then
        ' reassigned 4.
        RootNode.ImageIndex = 2
        RootNode.SelectedImageIndex = 2
        ' Entries get image index 5. Because this FillChildNode1 takes no tag, their Tag stays
        ' Nothing, unlike the headings.
        FillChildNode1(5, "Armhole Depth")
        FillChildNode1(5, "Armhole Shape")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "B")
        RootNode.Tag = "B"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Back Vent Height")
        FillChildNode1(5, "Belt Width")
        FillChildNode1(5, "Blousing")
        ' Tracing the B group: with 7, it holds Back Vent Height, Belt Width, Blousing, these
        ' nine, and Button Size, 13 entries in all. With 4 or 8 it holds 5 entries, Bust Cup
        ' Adjustment being added; with any other value it holds 4.
        If udtGlobal.CameoModule = 7 Then 'Bra
            FillChildNode1(5, "Bra Center Back Height")
            FillChildNode1(5, "Bra Center Piece Height")
            FillChildNode1(5, "Bra Center Piece Width")
            FillChildNode1(5, "Bra Cup Shape")
            FillChildNode1(5, "Bra Lower Band Width")
            FillChildNode1(5, "Bra Strap Offset")
            FillChildNode1(5, "Bra Stretch Type")
            FillChildNode1(5, "Bra Underarm Height")
            FillChildNode1(5, "Bra Upper Cup Height")
        End If
        ' Both checks see the same value, but no value passes both, since 7 is not among these
        ' cases. The empty Case Else adds nothing for other values.
        Select Case udtGlobal.CameoModule
            Case 4, 8 'Men, Women
                FillChildNode1(5, "Bust Cup Adjustment")
            Case Else
        End Select
        FillChildNode1(5, "Button Size")
        ' Expanding after the conditional entries covers whichever set was added.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "C")
        RootNode.Tag = "C"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Cap Ease")
        FillChildNode1(5, "Cap Height")
        FillChildNode1(5, "Center Back Extension")
        FillChildNode1(5, "Center Front Extension")
        FillChildNode1(5, "Center Waist Depth")
        FillChildNode1(5, "Cb/Waist Drop")
        FillChildNode1(5, "Cf/Waist Drop")
        FillChildNode1(5, "Chest Ease")
        FillChildNode1(5, "Collar Points")
        FillChildNode1(5, "Collar Spread")
        FillChildNode1(5, "Collar Width")
        FillChildNode1(5, "Crotch Cut")
        FillChildNode1(5, "Crotch Ease")
        FillChildNode1(5, "Crotch Extension")
        FillChildNode1(5, "Crotch Shape")
        FillChildNode1(5, "Crotch Width")
        FillChildNode1(5, "Cuff Length")
        FillChildNode1(5, "Cuff Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "D")
        RootNode.Tag = "D"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Dart Length")
        ' Two separate Select blocks run in turn. 4, 7 and 8 add Dart Override, and only 4 and 8
        ' also add both Dart Point entries, so D holds 5 entries for 4 or 8, 3 for 7, and 2
        ' otherwise.
        Select Case udtGlobal.CameoModule
            Case 4, 7, 8 'Men, Women
                FillChildNode1(5, "Dart Override")
            Case Else
        End Select
        Select Case udtGlobal.CameoModule
            Case 4, 8 'Men, Women
                FillChildNode1(5, "Dart Point Horizontal")
                FillChildNode1(5, "Dart Point Vertical")
            Case Else
        End Select
        FillChildNode1(5, "Dart Position")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "E")
        RootNode.Tag = "E"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Ease")
        FillChildNode1(5, "Elbow Circum")
        FillChildNode1(5, "Elbow Depth")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "F")
        RootNode.Tag = "F"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Facing Width")
        FillChildNode1(5, "Fit Garment Overlay")
        FillChildNode1(5, "Flare")
        FillChildNode1(5, "Flare Depth")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "G")
        RootNode.Tag = "G"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Gathers")
        FillChildNode1(5, "Godet Height")
        FillChildNode1(5, "Godet Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "H")
        RootNode.Tag = "H"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Hem Allowance")
        FillChildNode1(5, "Hem Length")
        FillChildNode1(5, "Hemline Gathers")
        FillChildNode1(5, "Hem Move")
        FillChildNode1(5, "Hemline Width")
        FillChildNode1(5, "Hem Shape Depth")
        FillChildNode1(5, "Hip Depth")
        FillChildNode1(5, "Hip Ease")
        FillChildNode1(5, "Hip Shape")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "I")
        RootNode.Tag = "I"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Inseam Length")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "K")
        RootNode.Tag = "K"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Kick Pleat Height")
        FillChildNode1(5, "Knee Depth")
        FillChildNode1(5, "Knee Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "L")
        RootNode.Tag = "L"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Lapel Angle")
        FillChildNode1(5, "Lapel Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "N")
        RootNode.Tag = "N"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Neck Depth")
        FillChildNode1(5, "Neck Point")
        FillChildNode1(5, "Neck Shape")
        FillChildNode1(5, "Neck Split")
        FillChildNode1(5, "Neck Width")
        FillChildNode1(5, "Notch Angle")
        FillChildNode1(5, "Notch Collar Point")
        FillChildNode1(5, "Notch Depth")
        FillChildNode1(5, "Notch Width")
        FillChildNode1(5, "Number of Pleats")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "P")
        RootNode.Tag = "P"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Pant Cuff Width")
        FillChildNode1(5, "Pant Flare")
        FillChildNode1(5, "Pant Hem Circum")
        FillChildNode1(5, "Pant Hem Move")
        FillChildNode1(5, "Pant Inseam Length")
        FillChildNode1(5, "Pant Knee Depth")
        FillChildNode1(5, "Pant Knee Width")
        FillChildNode1(5, "Pant Panel Width")
        FillChildNode1(5, "Pant Waist Circum")
        FillChildNode1(5, "Peak Depth")
        FillChildNode1(5, "Pleat Depth")
        FillChildNode1(5, "Pleat Width")
        FillChildNode1(5, "Pocket Bag Depth")
        FillChildNode1(5, "Pocket Depth")
        FillChildNode1(5, "Pocket Height")
        FillChildNode1(5, "Pocket Opening")
        FillChildNode1(5, "Pocket Width")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "R")
        RootNode.Tag = "R"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Raise Waistline")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "S")
        RootNode.Tag = "S"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Seam Allowance")
        FillChildNode1(5, "Shoulder Dart Position")
        FillChildNode1(5, "Shoulder Height")
        FillChildNode1(5, "Shoulder Length")
        FillChildNode1(5, "Shoulder Point")
        FillChildNode1(5, "Side/Arm Point")
        FillChildNode1(5, "Side/Hip Point")
        FillChildNode1(5, "Side/Waist Drop")
        FillChildNode1(5, "Side/Waist Point")
        FillChildNode1(5, "Sideseam Movement")
        FillChildNode1(5, "Skirt Gathers")
        FillChildNode1(5, "Skirt Waist Circum")
        FillChildNode1(5, "Sleeve Cap Ease")
        FillChildNode1(5, "Sleeve Cap Gathers")
        FillChildNode1(5, "Sleeve Cap Height")
        FillChildNode1(5, "Sleeve Cuff Length")
        FillChildNode1(5, "Sleeve Cuff Width")
        FillChildNode1(5, "Sleeve Elbow Circum")
        FillChildNode1(5, "Sleeve Elbow Depth")
        FillChildNode1(5, "Sleeve Flare")
        FillChildNode1(5, "Sleeve Hem Circum")
        FillChildNode1(5, "Sleeve Hem Allowance")
        FillChildNode1(5, "Sleeve Length")
        FillChildNode1(5, "Sleeve Pleat Width")
        ' Only value 7 adds Strap Width, placed between Sleeve Pleat Width and Stretch Type.
        If udtGlobal.CameoModule = 7 Then FillChildNode1(5, "Strap Width")
        FillChildNode1(5, "Stretch Type")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "T")
        RootNode.Tag = "T"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Torso Darts")
        ' Only value 5 adds Tummy Adjustment, so for any other value T holds just Torso Darts.
        If udtGlobal.CameoModule = 5 Then FillChildNode1(5, "Tummy Adjustment")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "U")
        RootNode.Tag = "U"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Upper Back Dart")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "W")
        RootNode.Tag = "W"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Waistline Width")
        FillChildNode1(5, "Waist Darts")
        FillChildNode1(5, "Waist Ease")
        FillChildNode1(5, "Wild Cut")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "Y")
        RootNode.Tag = "Y"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Yoke Depth")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvSettings, 2, "", "Z")
        RootNode.Tag = "Z"
        RootNode.ImageIndex = 4
        RootNode.SelectedImageIndex = 4
        FillChildNode1(5, "Zipper Type")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the A heading, the first node added.
        tvSettings.SelectedNode = tvSettings.Nodes(0)

    End Sub

    ''' <summary>
    ''' Private to this module, so it sets this module's RootNode, not the field of the same name in
    ''' the other help modules.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Takes no tag argument and never sets Tag. It needs RootNode already set by FillRootNode, or
    ''' the Nodes access fails on Nothing.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sText As String)

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex

    End Sub

End Module
