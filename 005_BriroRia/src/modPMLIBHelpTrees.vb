''' <summary>
''' Fills the general help contents TreeView with six bold top-level sections and their topics,
''' using this module's own private copies of the three builder helpers. FillRootNode sets RootNode,
''' FillChildNode1 nests under it and sets Nodx, and FillChildNode2 nests under Nodx. The order of
''' calls therefore decides where each entry lands.
''' </summary>
Module modPMLIBHelpTrees

    ' PMLIB Help trees
    Private Nodx As TreeNode
    Private Nodx1 As TreeNode
    ''' <summary>
    ''' It has no initializer but still starts as Nothing, so a child call made before the first
    ''' FillRootNode fails.
    ''' </summary>
    Private RootNode As TreeNode

    ''' <summary>
    ''' Each root's tag differs from its displayed text, and the texts end in trailing spaces.
    ''' </summary>
    Friend Sub PMSetContentsTree()
        ' ********************************************************************************************
        'DESCRIPTION:   Creates the PatternMaker Help Contents TreeView
        ' ********************************************************************************************

        FillRootNode(tvContents, 0, "Help", "Cameo Help   ")
        FillChildNode1(1, "LIB", "Activation")
        FillChildNode1(1, "LIB", "Getting Started")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvContents, 0, "Navigation", "Navigation  ")
        FillChildNode1(1, "LIB", "Home Screen")
        FillChildNode1(1, "LIB", "System Settings")
        FillChildNode1(1, "LIB", "Back Up Files")
        FillChildNode1(1, "LIB", "Program Alerts")
        FillChildNode1(1, "LIB", "Program Reminders")
        FillChildNode1(1, "LIB", "Program Updates")
        FillChildNode1(1, "LIB", "Deactivation")
        FillChildNode1(1, "LIB", "Clients")
        FillChildNode1(1, "LIB", "Editor")
        FillChildNode1(1, "LIB", "Upgrade Wizard")
        FillChildNode1(1, "LIB", "Program Help")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        FillRootNode(tvContents, 0, "Measurements", "Measurement Charts   ")
        FillChildNode1(1, "LIB", "Chart Functions")
        FillChildNode1(1, "LIB", "Chart Summary")
        FillChildNode1(1, "LIB", "Optional Bra Measures")
        FillChildNode1(1, "LIB", "Optional Data")
        FillChildNode1(1, "LIB", "Chart Notes")
        FillChildNode1(1, "LIB", "Chart Photos")
        FillChildNode1(1, "LIB", "Measuring Videos")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' RootNode still points at the Measurement Charts section, so Print Screen becomes one of
        ' its topics rather than a top-level section. The next line makes its font bold by hand.
        FillChildNode1(1, "LIB", "Print Screen  ")
        Nodx.NodeFont = New Font(tvContents.Font, FontStyle.Bold)
        FillChildNode2(4, "PRN", "All to Black")
        FillChildNode2(4, "PRN", "Assembling the Patterns")
        FillChildNode2(4, "PRN", "Default Print Settings")
        FillChildNode2(4, "PRN", "Flip Patterns")
        FillChildNode2(4, "PRN", "Line Width")
        FillChildNode2(4, "PRN", "Middle Mouse Button")
        FillChildNode2(4, "PRN", "Page Numbering")
        FillChildNode2(4, "PRN", "Pop Up Menu")
        FillChildNode2(4, "PRN", "Print Button")
        FillChildNode2(4, "PRN", "Printer Setup")
        FillChildNode2(4, "PRN", "Registration Marks")
        FillChildNode2(4, "PRN", "Rotate Patterns")
        FillChildNode2(4, "PRN", "Scale Patterns")
        FillChildNode2(4, "PRN", "Select Patterns")
        FillChildNode2(4, "PRN", "Select Pages")
        FillChildNode2(4, "PRN", "Update Preview")
        ' Expands only the Print Screen branch, through Nodx, because its sub-entries were added
        ' after the section's own ExpandAll call.
        Nodx.ExpandAll()
        Nodx.EnsureVisible()

        ' Pattern Editor and Yardage Calculator are added with no topics and are never expanded,
        ' so each shows as a single bold entry.
        FillRootNode(tvContents, 0, "Pattern Editor", "Pattern Editor  ")

        FillRootNode(tvContents, 0, "Yardage Calculator", "Yardage Calculator   ")

        FillRootNode(tvContents, 0, "Sewing Help", "Sewing  ")
        FillChildNode1(1, "LIB", "Guide Sheets")
        FillChildNode1(1, "LIB", "Sewing Help")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        ' Selects the first section added, Cameo Help.
        tvContents.SelectedNode = tvContents.Nodes(0)

    End Sub

    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    ''' <summary>
    ''' Unlike the root helper, it sets no font, so topics use the control's regular font unless the
    ''' caller overrides NodeFont, as is done for Print Screen.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub


    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)

        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

End Module
