' Builds the alphabetical library help index in tvIndex: one bold root per letter, with the topics
' for that letter as children. The nodes come from the same cursor-style fill routines as the
' Learning tree, and these routines have their own copies of RootNode, Nodx and Nodx1 in this
' module. Each letter's root is expanded as soon as its topics are added. A "Full Screen" topic
' gets command entries under it only while gsHelpFlag names the full-screen form.
#Region "Specific Imports"
Option Strict On
Option Explicit On

#End Region

Module modLibraryHelpTrees

#Region "Constant Declaration - Private"
#End Region

#Region "Variable Declaration - Module Private"
    ''' <summary>
    ''' These fields are private to this module, so building the index does not move the cursor of
    ''' the Learning tree. Nodx is the latest topic node, and the Full Screen commands are added
    ''' under it.
    ''' </summary>
    Dim Nodx As TreeNode = Nothing
    Dim Nodx1 As TreeNode = Nothing
    Dim RootNode As TreeNode = Nothing
#End Region

    ''' <summary>
    ''' Every letter root uses image 2 and an empty tag, and topics use image 1. Unlike the Learning
    ''' tree, every root here is expanded without checking HelpExpand. There is no Try block, and
    ''' nothing clears tvIndex first, so a second call adds a second copy of the index.
    ''' </summary>
    Friend Sub SetLibraryIndexTree()
        '------ A TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "A")
        FillChildNode1(1, "LIB", "Active Chart")
        FillChildNode1(1, "LIB", "Active Style")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ C TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "C")
        FillChildNode1(1, "LIB", "Calibration Square")
        FillChildNode1(1, "LIB", "Collars Tab")
        FillChildNode1(1, "LIB", "Compare Patterns")
        FillChildNode1(1, "LIB", "Components")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ D TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "D")
        FillChildNode1(1, "LIB", "Darts Tab")
        FillChildNode1(1, "LIB", "Decimal Chart")
        FillChildNode1(1, "LIB", "Default Style Settings")
        FillChildNode1(1, "LIB", "Defaults Tab")
        FillChildNode1(1, "LIB", "Delete Style")
        FillChildNode1(1, "LIB", "Design and Fit Settings")
        FillChildNode1(1, "LIB", "Design Toolbar")
        FillChildNode1(1, "LIB", "Designing Styles")
        FillChildNode1(1, "LIB", "Details Tab")
        FillChildNode1(1, "LIB", "Dimensions Tab")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ E TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "E")
        FillChildNode1(1, "LIB", "Ease Chart")
        FillChildNode1(1, "LIB", "Edit Patterns")
        FillChildNode1(1, "LIB", "Edit Style Record")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ F TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "F")
        FillChildNode1(1, "LIB", "Fit Garment Overlay")
        FillChildNode1(1, "LIB", "Fit and Design Settings")
        '------ Full Screen
        FillChildNode1(1, "LIB", "Full Screen")
        ' The command entries are added only when gsHelpFlag is exactly "frmFullScreen". They go
        ' under "Full Screen" because the line above made it the current Nodx. They use image 3
        ' and an empty tag.
        If modGlobals.gsHelpFlag = "frmFullScreen" Then
            FillChildNode2(3, "", "Align (AL)")
            FillChildNode2(3, "", "Arc (AR)")
            FillChildNode2(3, "", "Change Prop (CH)")
            FillChildNode2(3, "", "Clicking")
            FillChildNode2(3, "", "Construction Pts (CP)")
            FillChildNode2(3, "", "Direct Distance Entry")
            FillChildNode2(3, "", "Flip Vertical (FV)")
            FillChildNode2(3, "", "Flip Horizontal (FH)")
            FillChildNode2(3, "", "Group (GP)")
            FillChildNode2(3, "", "Ungroup (GX)")
            FillChildNode2(3, "", "Intersect (IN)")
            FillChildNode2(3, "", "Keys")
            FillChildNode2(3, "", "Line (LI)")
            FillChildNode2(3, "", "Measure Distance (MS)")
            FillChildNode2(3, "", "Measure Angle (MA)")
            FillChildNode2(3, "", "Move Point (MP)")
            FillChildNode2(3, "", "Open Files (FO)")
            FillChildNode2(3, "", "Pan")
            FillChildNode2(3, "", "Selecting Objects")
            FillChildNode2(3, "", "Snapping")
            FillChildNode2(3, "", "Trap Angle")
            FillChildNode2(3, "", "Zoom All (ZA)")
        End If
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ G TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "G")
        FillChildNode1(1, "LIB", "Garment Dimensions")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ M TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "M")
        FillChildNode1(1, "LIB", "Measure Patterns")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ O TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "O")
        FillChildNode1(1, "LIB", "Overlay Tab")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ P TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "P")
        FillChildNode1(1, "LIB", "Patterns Tab")
        FillChildNode1(1, "LIB", "Pockets Tab")
        FillChildNode1(1, "LIB", "Print Style")
        ' This topic is tagged "RPT" while the other topics are tagged "LIB".
        FillChildNode1(1, "RPT", "Print Style Summary")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ R TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "R")
        FillChildNode1(1, "LIB", "Reprint Patterns")
        FillChildNode1(1, "LIB", "Reset Defaults")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ S TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "S")
        FillChildNode1(1, "LIB", "Save Style")
        FillChildNode1(1, "LIB", "Settings Help")
        FillChildNode1(1, "LIB", "Show Full Screen")
        FillChildNode1(1, "LIB", "Sleeves Tab")
        FillChildNode1(1, "LIB", "Style Catalog")
        FillChildNode1(1, "LIB", "Style Components")
        FillChildNode1(1, "LIB", "Style Settings")
        FillChildNode1(1, "LIB", "Style Tab")
        FillChildNode1(1, "LIB", "Style Sketches")
        FillChildNode1(1, "LIB", "Style Summary")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ T TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "T")
        FillChildNode1(1, "LIB", "Tabs")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ V TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "V")
        FillChildNode1(1, "LIB", "View Menu")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        '------ Z TOPICS
        FillRootNode(modControlArrays.tvIndex, 2, "", "Z")
        FillChildNode1(1, "LIB", "Zooms")
        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' Selects the first top-level node, which is the "A" root only when tvIndex was empty
        ' before this call.
        modControlArrays.tvIndex.SelectedNode = modControlArrays.tvIndex.Nodes(0)
    End Sub

#Region "Private Routines"

    ''' <summary>
    ''' Adds a bold top-level node to tv and makes it the current root. The same image index is used
    ''' for the selected state, and sTag is stored in Tag.
    ''' </summary>
    Private Sub FillRootNode(ByVal tv As System.Windows.Forms.TreeView, ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        '------ Fills the root node
        RootNode = tv.Nodes.Add(sText)
        RootNode.NodeFont = New System.Drawing.Font(tv.Font, System.Drawing.FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub
    ''' <summary>
    ''' Adds a node under the current RootNode and makes it the current Nodx. FillRootNode must have
    ''' run first.
    ''' </summary>
    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        '------ Fills the 1st child
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub
    ''' <summary>
    ''' Adds a node under the current Nodx. It needs an earlier FillChildNode1 call; otherwise Nodx
    ''' is Nothing and the Add call throws.
    ''' </summary>
    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        '------ Fills the 2nd child
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

#End Region

End Module
