''' <summary>
''' Builds an alphabetical help index in the tvIndex tree view, with one bold root node per initial
''' letter and topic nodes beneath each one. SetIndexTree drives the build. It calls FillRootNode to
''' start a letter group and FillChildNode1 for each topic inside it. The helpers hand their new
''' node back through the module fields RootNode and Nodx, so the caller can set that node's Tag
''' right after each call returns. Letter nodes end up tagged with their letter and topics with a
''' short group string, and each group is expanded once it is filled.
''' </summary>
Module modIndexHelpTrees

    ''' <summary>
    ''' Holds the topic node most recently created by FillChildNode1. SetIndexTree reads it straight
    ''' after each call to overwrite its Tag, so it only refers to the intended topic until the next
    ''' child is added.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Holds the letter node currently being filled. FillChildNode1 adds under whatever this holds,
    ''' so FillRootNode must set it before any child is added, or the Nothing reference throws.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Adds 17 letter groups to tvIndex in the order written, then selects the first top-level
    ''' node. Nothing clears the tree first, so a second call appends a full duplicate set after the
    ''' first. Each group follows one pattern: add the root, overwrite its Tag with the letter, add
    ''' each topic and overwrite its Tag with its group string, then expand the root.
    ''' </summary>
    Friend Sub SetIndexTree()

        ' Image index 0 is used for every letter node and 1 for every topic node. The empty Tag
        ' passed here is replaced on the next line, so the helper's Tag argument has no lasting
        ' effect in this routine.
        FillRootNode(tvIndex, 0, "", "A")
        ' Roots carry a one-character letter Tag and topics carry longer group strings, so the two
        ' kinds of node can be told apart by Tag alone.
        RootNode.Tag = "A"
        ' Each topic's Tag is set through Nodx immediately after the topic is created. If a Tag
        ' line were moved past the next FillChildNode1 call, it would land on the following topic
        ' instead. For example, "Alerts" ends up with Tag "SysMgr" while its parent carries "A".
        FillChildNode1(1, "", "Activating New Modules")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Alerts")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Align Grainlines")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Alter Patterns")
        Nodx.Tag = "MTF"

        FillChildNode1(1, "", "Arrange Grading Patterns")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Arrange Client Patterns")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Attach Client Tags")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Attach Grade Rules")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Attach Grading Tags")
        Nodx.Tag = "GRD"

        ' ExpandAll opens this letter's topics so they show without a click, and EnsureVisible
        ' scrolls the letter node into view. Every later group repeats this, so the last group
        ' processed decides the scroll position before the final selection.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "B")
        RootNode.Tag = "B"
        FillChildNode1(1, "", "Back Up Files")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        ' The C group holds 15 topics. All of them land under the C root because RootNode keeps
        ' pointing at it until the next FillRootNode call.
        FillRootNode(tvIndex, 0, "", "C")
        RootNode.Tag = "C"
        FillChildNode1(1, "", "Calculate Marker")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Cameo Print Screen")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "Change Client Tags")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Change Grade Rules")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Change Grading Tags")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Change Marker Setup")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Clients")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Client Pattern Labels")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Color Palettes")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Company Info")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Constraints")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Coordinate Grading Method")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Coordinate System")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Costing")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "Create Markers")
        Nodx.Tag = "LYT"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "E")
        RootNode.Tag = "E"
        FillChildNode1(1, "", "Edit Marker")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Edit Graded Patterns")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Edit Client Patterns")
        Nodx.Tag = "MTF"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "F")
        RootNode.Tag = "F"
        FillChildNode1(1, "", "Flats")
        Nodx.Tag = "LFL"


        FillChildNode1(1, "", "Federal Stitch Types")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "File Formats")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "File Management")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Find Tool")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Fit Models")
        Nodx.Tag = "MTF"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "G")
        RootNode.Tag = "G"
        FillChildNode1(1, "", "Garment Specifications")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "Garment Types")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Garment Types - Grading")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Garment Types - MTF")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Grade Objects")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Grade Patterns")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Graded Pattern Labels")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Grade Rule Tables")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Grading")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Grading Methods")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Grading Tasks")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Grading Textbooks")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "H")
        RootNode.Tag = "H"
        FillChildNode1(1, "", "Help")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Home Screen")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "L")
        RootNode.Tag = "L"
        FillChildNode1(1, "", "Lay All Patterns")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Lay Marker")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Line for Line")
        Nodx.Tag = "LFL"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "M")
        RootNode.Tag = "M"
        FillChildNode1(1, "", "Made to Fit")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Marker Guides")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Marker Information")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Marker Layout")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Marker Material Selection")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Marker Placement Tools")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Marker Setup")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Marker Text")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Materials")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Materials - Create/Edit")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Measurements")
        Nodx.Tag = "Measures"


        FillChildNode1(1, "", "Measurement Charts")
        Nodx.Tag = "Measures"


        FillChildNode1(1, "", "Measurement Grading")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Measurement Videos")
        Nodx.Tag = "Measures"


        FillChildNode1(1, "", "Moving to New Computer")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "O")
        RootNode.Tag = "O"
        FillChildNode1(1, "", "Optional Data")
        Nodx.Tag = "Measures"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        ' P is the largest group, with 23 topics, each tagged one by one through Nodx as it is
        ' added.
        FillRootNode(tvIndex, 0, "", "P")
        RootNode.Tag = "P"
        FillChildNode1(1, "", "Pattern Constraints")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Pattern Labels - Grading")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Pattern Labels - Made to Fit")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Pattern Sheets")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Pattern Sheet Setup")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Pattern Sheet Add Patterns")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Pattern Information")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Pattern Specifications")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "Patternmaking Textbooks")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "PDF Files")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "Photos")
        Nodx.Tag = "Measures"


        FillChildNode1(1, "", "Placement Tools")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Point Grading Method")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Program Alerts")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Print Patterns")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "Print Client Patterns")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Print Graded Patterns")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Print Markers")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Print Screen")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "Print to PDF")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "Product Activation")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Program Help")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Program Updates")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "R")
        RootNode.Tag = "R"
        FillChildNode1(1, "", "Report Editor")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Reprint Patterns")
        Nodx.Tag = "PRN"


        FillChildNode1(1, "", "Rotate Tool")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Review Marker Setup")
        Nodx.Tag = "LYT"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        ' The S group holds 22 topics. The order of the calls below is the order they appear in
        ' the tree, not a sorted order.
        FillRootNode(tvIndex, 0, "", "S")
        RootNode.Tag = "S"
        FillChildNode1(1, "", "Save Marker")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Seasons")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Schedules")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Sewing Specifications")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "Size Ranges")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Size Tables")
        Nodx.Tag = "GRD"


        FillChildNode1(1, "", "Sketches")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Specification Sheets")
        Nodx.Tag = "Specs"

        FillChildNode1(1, "", "Spec Templates")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "Standard Meas. Charts")
        Nodx.Tag = "Measures"


        FillChildNode1(1, "", "Style Manager")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Style Reports")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Style Sheet Patterns")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Stripes/Plaids - Creating")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Stripes/Plaids - Markers")
        Nodx.Tag = "LYT"


        FillChildNode1(1, "", "Swatches")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Styles Overview")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Style Sheets")
        Nodx.Tag = "SM"


        FillChildNode1(1, "", "Suggested Tags")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Support Ticket")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "System Manager")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "System Settings")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "T")
        RootNode.Tag = "T"
        FillChildNode1(1, "", "Tags")
        Nodx.Tag = "MTF"


        FillChildNode1(1, "", "Taking Measurements")
        Nodx.Tag = "Measures"


        FillChildNode1(1, "", "Technical Drawings")
        Nodx.Tag = "LFL"


        FillChildNode1(1, "", "Technical Support")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Technical Support Report")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Templates")
        Nodx.Tag = "Specs"


        FillChildNode1(1, "", "Textbooks")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "U")
        RootNode.Tag = "U"
        FillChildNode1(1, "", "Updates")
        Nodx.Tag = "SysMgr"


        FillChildNode1(1, "", "Upgrade Wizard")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        FillRootNode(tvIndex, 0, "", "W")
        RootNode.Tag = "W"
        FillChildNode1(1, "", "WPM")
        Nodx.Tag = "SysMgr"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()


        ' Groups appear in the order they are added. V therefore sits below W in the tree unless
        ' the tree view sorts its nodes.
        FillRootNode(tvIndex, 0, "", "V")
        RootNode.Tag = "V"
        FillChildNode1(1, "", "Vendors")
        Nodx.Tag = "SM"

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Nodes(0) is the A root only when tvIndex was empty on entry; if nodes were already
        ' present, the first of those is selected instead. Setting SelectedNode raises the tree
        ' view's selection events, so any handler attached to them runs at this point.
        tvIndex.SelectedNode = tvIndex.Nodes(0)
    End Sub

    ''' <summary>
    ''' Appends a top-level node to tv and leaves it in RootNode so that the following
    ''' FillChildNode1 calls nest under it. All letter nodes share image index 0 because every
    ''' caller passes 0.
    ''' </summary>
    Private Sub FillRootNode(tv As TreeView, imgIndex As Integer, sTag As String, sText As String)

        'root node

        RootNode = tv.Nodes.Add(sText)
        ' The bold font is built from the tree's own font, keeping its family and size and
        ' changing only the style.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        ' Using the same index for the normal and selected images keeps the icon unchanged when
        ' the node is clicked.
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex

        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Adds a topic under the current RootNode and stores it in Nodx. The parent is never passed
    ''' in, so the order of calls alone decides which letter a topic belongs to. The topic keeps the
    ''' tree's default font, so only letter nodes appear bold.
    ''' </summary>
    Private Sub FillChildNode1(imgIndex As Integer, sTag As String, sText As String)

        'tree 1

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex

        ' Nothing resets Nodx when a new group starts, so right after a FillRootNode call it still
        ' refers to the previous group's last topic.
        Nodx.Tag = sTag
    End Sub

End Module
