''' <summary>
''' Builds an alphabetical help index in a TreeView, with one bold root node per initial letter and
''' the topic entries that begin with that letter beneath it. SetIndexTree drives everything. It
''' calls FillRootNode to open a letter group, then calls FillChildNode1 once per topic, so the
''' calls must come in that order. The two helpers reach their caller only through the module fields
''' RootNode and Nodx, which always point at the most recently created group and entry. After each
''' helper returns, the caller overwrites that node's Tag, so SetIndexTree decides the text and the
''' Tag of every node.
''' </summary>
Module modIndexHelpTrees
    ''' <summary>
    ''' Holds the last entry node created by FillChildNode1. SetIndexTree reads it right after each
    ''' call to set that entry's Tag, so it is only meaningful until the next call replaces it.
    ''' </summary>
    Dim Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Holds the current letter group, and FillChildNode1 adds under whatever this holds. It stays
    ''' Nothing until FillRootNode runs, so adding an entry before then fails with a
    ''' NullReferenceException.
    ''' </summary>
    Dim RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Fills tvIndex in one fixed sequence. Nothing removes existing nodes first, so a second call
    ''' appends a second full set of letter groups after the first.
    ''' </summary>
    Friend Sub SetIndexTree()
        ' An empty string is passed for the tag and replaced on the next line, so every root node
        ' ends up with a Tag equal to its own letter, here "A".
        FillRootNode(tvIndex, 0, "", "A")
        RootNode.Tag = "A"
        ' Each entry gets image 1 and, after the call, a category code in Tag. For example,
        ' "Alerts" becomes a child of "A" with Tag "SysMgr", while its neighbour "Align
        ' Grainlines" gets "LYT".
        FillChildNode1(1, "", "Activating New Modules") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Alerts") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Align Grainlines") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Alter Patterns") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Arrange Grading Patterns") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Arrange Client Patterns") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Attach Client Tags") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Attach Grade Rules") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Attach Grading Tags") : Nodx.Tag = "GRD"
        ' Expanding the group shows all its entries at once, and EnsureVisible scrolls the tree so
        ' this group is in view. The same pair closes every letter group below.
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        ' Opening a new group replaces RootNode, so every following FillChildNode1 call lands
        ' under "B" rather than "A".
        FillRootNode(tvIndex, 0, "", "B")
        RootNode.Tag = "B"
        FillChildNode1(1, "", "Back Up Files") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "C")
        RootNode.Tag = "C"
        FillChildNode1(1, "", "Calculate Marker") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Cameo Print Screen") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "Change Client Tags") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Change Grade Rules") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Change Grading Tags") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Change Marker Setup") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Clients") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Client Pattern Labels") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Color Palettes") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Company Info") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Constraints") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Coordinate Grading Method") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Coordinate System") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Costing") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Create Markers") : Nodx.Tag = "LYT"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        ' Letters with no topics, such as D, get no group at all, because a group exists only
        ' where a FillRootNode call appears.
        FillRootNode(tvIndex, 0, "", "E")
        RootNode.Tag = "E"
        FillChildNode1(1, "", "Edit Marker") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Edit Graded Patterns") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Edit Client Patterns") : Nodx.Tag = "MTF"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "F")
        RootNode.Tag = "F"
        FillChildNode1(1, "", "Flats") : Nodx.Tag = "LFL"
        FillChildNode1(1, "", "Federal Stitch Types") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "File Formats") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "File Management") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Find Tool") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Fit Models") : Nodx.Tag = "MTF"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "G")
        RootNode.Tag = "G"
        FillChildNode1(1, "", "Garment Specifications") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Garment Types") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Garment Types - Grading") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Garment Types - MTF") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Grade Objects") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Grade Patterns") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Graded Pattern Labels") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Grade Rule Tables") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Grading") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Grading Methods") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Grading Tasks") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Grading Textbooks") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "H")
        RootNode.Tag = "H"
        FillChildNode1(1, "", "Help") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Home Screen") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "L")
        RootNode.Tag = "L"
        FillChildNode1(1, "", "Lay All Patterns") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Lay Marker") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Line for Line") : Nodx.Tag = "LFL"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "M")
        RootNode.Tag = "M"
        FillChildNode1(1, "", "Made to Fit") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Marker Guides") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Marker Information") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Marker Layout") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Marker Material Selection") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Marker Placement Tools") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Marker Setup") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Marker Text") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Materials") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Materials - Create/Edit") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Measurements") : Nodx.Tag = "Measures"
        FillChildNode1(1, "", "Measurement Charts") : Nodx.Tag = "Measures"
        ' Entries within one group need not share a code. Under "M", the measurement topics carry
        ' "Measures" while this one carries "GRD", so the Tag comes from each line rather than
        ' from the group.
        FillChildNode1(1, "", "Measurement Grading") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Measurement Videos") : Nodx.Tag = "Measures"
        FillChildNode1(1, "", "Moving to New Computer") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "O")
        RootNode.Tag = "O"
        FillChildNode1(1, "", "Optional Data") : Nodx.Tag = "Measures"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "P")
        RootNode.Tag = "P"
        FillChildNode1(1, "", "Pattern Constraints") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Pattern Labels - Grading") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Pattern Labels - Made to Fit") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Pattern Sheets") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Pattern Sheet Setup") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Pattern Sheet Add Patterns") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Pattern Information") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Pattern Specifications") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Patternmaking Textbooks") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "PDF Files") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "Photos") : Nodx.Tag = "Measures"
        FillChildNode1(1, "", "Placement Tools") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Point Grading Method") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Program Alerts") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Print Patterns") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "Print Client Patterns") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Print Graded Patterns") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Print Markers") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Print Screen") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "Print to PDF") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "Product Activation") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Program Help") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Program Updates") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "R")
        RootNode.Tag = "R"
        FillChildNode1(1, "", "Report Editor") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Reprint Patterns") : Nodx.Tag = "PRN"
        FillChildNode1(1, "", "Rotate Tool") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Review Marker Setup") : Nodx.Tag = "LYT"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "S")
        RootNode.Tag = "S"
        FillChildNode1(1, "", "Save Marker") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Seasons") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Schedules") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Sewing Specifications") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Size Ranges") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Size Tables") : Nodx.Tag = "GRD"
        FillChildNode1(1, "", "Sketches") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Specification Sheets") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Spec Templates") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Standard Meas. Charts") : Nodx.Tag = "Measures"
        FillChildNode1(1, "", "Style Manager") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Style Reports") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Style Sheet Patterns") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Stripes/Plaids - Creating") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Stripes/Plaids - Markers") : Nodx.Tag = "LYT"
        FillChildNode1(1, "", "Swatches") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Styles Overview") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Style Sheets") : Nodx.Tag = "SM"
        FillChildNode1(1, "", "Suggested Tags") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Support Ticket") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "System Manager") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "System Settings") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "T")
        RootNode.Tag = "T"
        FillChildNode1(1, "", "Tags") : Nodx.Tag = "MTF"
        FillChildNode1(1, "", "Taking Measurements") : Nodx.Tag = "Measures"
        FillChildNode1(1, "", "Technical Drawings") : Nodx.Tag = "LFL"
        FillChildNode1(1, "", "Technical Support") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Technical Support Report") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Templates") : Nodx.Tag = "Specs"
        FillChildNode1(1, "", "Textbooks") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "U")
        RootNode.Tag = "U"
        FillChildNode1(1, "", "Updates") : Nodx.Tag = "SysMgr"
        FillChildNode1(1, "", "Upgrade Wizard") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        FillRootNode(tvIndex, 0, "", "W")
        RootNode.Tag = "W"
        FillChildNode1(1, "", "WPM") : Nodx.Tag = "SysMgr"
        RootNode.ExpandAll() : RootNode.EnsureVisible()

        ' Groups enter the node collection in the order their FillRootNode calls run, so this
        ' group follows "W" there.
        FillRootNode(tvIndex, 0, "", "V")
        RootNode.Tag = "V"
        FillChildNode1(1, "", "Vendors") : Nodx.Tag = "SM"
        RootNode.ExpandAll() : RootNode.EnsureVisible()


        ' Nodes(0) is the "A" group, the first root added, so the index opens with it selected.
        ' This needs at least one root in the tree, which the calls above provide.
        tvIndex.SelectedNode = tvIndex.Nodes(0)
    End Sub

    ''' <summary>
    ''' Appends a root node with text sText to tv and stores it in RootNode, so later FillChildNode1
    ''' calls attach entries to it. imgIndex sets both the normal and the selected image.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        RootNode = tv.Nodes.Add(sText)
        ' A new Font is built from the tree's own font with only the style changed, so group
        ' letters keep the tree's face and size but draw in bold.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        ' Sets Tag from sTag, but SetIndexTree passes an empty string and overwrites it with the
        ' letter right afterwards.
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Appends one entry to the end of the current RootNode and keeps it in Nodx for the caller, so
    ''' the call order decides the order of entries within a letter.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        ' Using the same index for the selected image keeps the icon unchanged when the entry is
        ' selected.
        Nodx.SelectedImageIndex = imgIndex
        ' Tag is set from sTag here, but every call in SetIndexTree passes an empty string and
        ' then assigns the real code through Nodx.
        Nodx.Tag = sTag
    End Sub
End Module
