''' <summary>
''' Fills the cmbContents list and builds the tvContents help tree as a sequence of bold top-level
''' sections whose order follows the order of calls in SetContentsHelpTree. Which sections appear
''' depends on the udtContents flags, and for several sections also on udtGlobal.CameoModule, which
''' decides whether a section gets its topic nodes or shows only a bare heading. Every section
''' builder works through three shared fields. FillRootNode sets RootNode, FillChildNode1 appends
''' under RootNode and sets Nodx, and FillChildNode2 appends under Nodx. A FillChildNode2 call
''' therefore always nests beneath the last FillChildNode1 topic, and the call order inside each
''' builder defines the tree's shape. Neither the combo nor the tree is cleared here, so repeated
''' calls append again.
''' </summary>
Module modContentsHelpTrees
    ''' <summary>
    ''' Last topic added by FillChildNode1; FillChildNode2 nests under it.
    ''' </summary>
    Private Nodx As TreeNode
    ''' <summary>
    ''' Last third-level node added by FillChildNode2.
    ''' </summary>
    Private Nodx1 As TreeNode
    Private RootNode As TreeNode    'this node will always be what the code needs to reference

    ''' <summary>
    ''' Each call appends all twelve entries after whatever the list already holds.
    ''' </summary>
    Friend Sub LoadContentsCombo()
        cmbContents.Properties.Items.Add("View All Topics")
        cmbContents.Properties.Items.Add("View System Manager")
        cmbContents.Properties.Items.Add("View Style Manager")
        cmbContents.Properties.Items.Add("View Pattern Design")
        cmbContents.Properties.Items.Add("View Made to Fit")
        cmbContents.Properties.Items.Add("View Grading")
        cmbContents.Properties.Items.Add("View Marker Layout")
        cmbContents.Properties.Items.Add("View Specifications")
        cmbContents.Properties.Items.Add("View Line for Line")
        cmbContents.Properties.Items.Add("View Measurements")
        cmbContents.Properties.Items.Add("View Pattern Libraries")
        cmbContents.Properties.Items.Add("View Printing")
    End Sub

    Friend Sub SetContentsHelpTree()
        ' Sections are appended in the order of the calls below. For example, with CameoModule 2
        ' and only the MTF flag set, the roots come out as Pattern Design, Made to Fit with its
        ' topics, Print Patterns, RePrint Patterns and Report Editor.
        Try
            If udtContents.SysMgr Or udtContents.All Then SetSysMgrHelpTree()
            If udtContents.StyleMgr Or udtContents.All Then SetStyleMgrHelpTree()
            If udtContents.Specs Or udtContents.All Then SetSpecsHelpTree()
            ' Exactly one Pattern Design builder runs on every pass: the fuller SetPDSContentsTree
            ' when All or PDS is set or CameoModule is 1, otherwise the short two-topic tree.
            If udtContents.All Or udtContents.PDS Or udtGlobal.CameoModule = 1 Then SetPDSContentsTree() Else SetPDSHelpTree()
            If udtContents.GRD Or udtContents.All Then SetGRDHelpTree()
            If udtContents.MTF Or udtContents.All Then SetMTFHelpTree()
            If udtContents.LYT Or udtContents.All Then SetLYTHelpTree()
            If udtContents.LFL Or udtContents.All Then SetLFLHelpTree()
            If udtContents.Libraries Or udtContents.All Then SetLibrariesHelpTree()
            ' Modules 1 and 9 never get Measurements. Other modules get it when SysMgr, Libraries,
            ' Meas or All is set.
            Select Case udtGlobal.CameoModule
                Case 1, 9
                Case Else
                    If udtContents.SysMgr Or udtContents.Libraries Or udtContents.Meas Or udtContents.All Then SetMeasurementsHelpTree()
            End Select
            ' Print and reprint sections depend only on the module, not on the udtContents flags:
            ' modules 0, 1 and 9 skip them.
            Select Case udtGlobal.CameoModule
                Case 0, 1, 9
                Case Else
                    SetPrintHelpTree()
            End Select
            ' Report Editor likewise ignores the flags and is skipped only for modules 1 and 9.
            Select Case udtGlobal.CameoModule
                Case 1, 9
                Case Else
                    SetReportsHelpTree()
            End Select

            ' When the short Pattern Design tree was built, at least that root exists, so Nodes(0)
            ' has a node to return.
            tvContents.SelectedNode = tvContents.Nodes(0)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub SetSysMgrHelpTree()
        FillRootNode(tvContents, 0, "SysMgr", "System Manager   ")
        FillChildNode1(1, "SysMgr", "Program Help")
        ' These three nest under Program Help, the FillChildNode1 node just above; the next
        ' level-1 call starts a new parent.
        FillChildNode2(2, "SysMgr", "Customer Care")
        FillChildNode2(2, "SysMgr", "Support Ticket")
        FillChildNode2(2, "SysMgr", "Product Activation")
        FillChildNode1(1, "SysMgr", "System Settings")
        FillChildNode2(2, "SysMgr", "Program Alerts")
        FillChildNode2(2, "SysMgr", "Back Up Files")
        FillChildNode2(2, "SysMgr", "Company Info")
        FillChildNode2(2, "SysMgr", "Garment Types")
        FillChildNode2(2, "SysMgr", "Seasons")
        FillChildNode1(1, "SysMgr", "Program Updates")
        FillChildNode1(1, "SysMgr", "File Formats")
        FillChildNode1(1, "SysMgr", "Clients")
        FillChildNode1(1, "SysMgr", "Upgrade Wizard")

        ' Expansion is optional through HelpExpand. ExpandAll opens every level of this section
        ' and EnsureVisible scrolls its root into view.
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Friend Sub SetMeasurementsHelpTree()
        FillRootNode(tvContents, 0, "Measures", "Measurements   ")
        FillChildNode1(1, "Measures", "Taking Measurements")
        FillChildNode1(1, "Measures", "Chart Functions")
        FillChildNode1(1, "Measures", "Optional Bra Measures")
        FillChildNode1(1, "Measures", "Measurement Videos")
        FillChildNode1(1, "Measures", "Optional Data")
        FillChildNode1(1, "Measures", "Chart Photos")
        FillChildNode1(1, "Measures", "Chart Summary")
        FillChildNode1(1, "Measures", "Standard Meas. Charts")

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetStyleMgrHelpTree()
        FillRootNode(tvContents, 0, "SM", "Style Manager   ")
        FillChildNode1(1, "SM", "Style Sheets")
        FillChildNode2(2, "SM", "Sketches")
        ' Not every topic carries its section's tag: this one is tagged "LFL" and the next has an
        ' empty tag.
        FillChildNode2(2, "LFL", "Tech Drawings")
        FillChildNode2(2, "", "Color Palettes")
        FillChildNode2(2, "SM", "Schedules")
        FillChildNode2(2, "SM", "Patterns")
        FillChildNode2(2, "SM", "Reports")
        FillChildNode2(2, "SM", "Overview")
        ' Expanding after each group reaches every child added so far. The later calls also open
        ' the groups added after this one.
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

        FillChildNode1(1, "SM", "Pattern Sheets")
        FillChildNode2(2, "SM", "Setup")
        FillChildNode2(2, "SM", "Adding Patterns")
        FillChildNode2(2, "SM", "Pattern Information")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

        FillChildNode1(1, "SM", "Materials Sheets")
        FillChildNode2(2, "SM", "Create/Edit Materials")
        FillChildNode2(2, "SM", "Swatches")
        FillChildNode2(2, "SM", "Stripes/Plaids")
        FillChildNode2(2, "SM", "Vendors")
        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetSpecsHelpTree()
        FillRootNode(tvContents, 0, "Specs", "Specification Sheets   ")
        ' The section heading is always added, but its topics only for CameoModule 0. Any other
        ' module leaves a bare Specification Sheets root.
        If udtGlobal.CameoModule = 0 Then
            FillChildNode1(1, "Specs", "Garment Specifications")
            FillChildNode1(1, "Specs", "Sewing Specifications")
            FillChildNode1(1, "Specs", "Pattern Specifications")
            FillChildNode1(1, "Specs", "Cost Sheets")
            FillChildNode1(1, "Specs", "Templates")
        End If

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetPDSHelpTree()
        FillRootNode(tvContents, 0, "PDS", "Pattern Design   ")
        FillChildNode1(1, "PDS", "Digital Flat Pattern")
        FillChildNode1(1, "PDS", "Pattern Classes")

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetMTFHelpTree()
        FillRootNode(tvContents, 0, "MTF", "Made to Fit   ")
        ' Topics appear only for CameoModule 2; any other module gets just the Made to Fit
        ' heading.
        If udtGlobal.CameoModule = 2 Then
            FillChildNode1(1, "MTF", "Garment Types")
            FillChildNode1(1, "MTF", "Made to Fit Tasks")
            FillChildNode1(1, "MTF", "Arrange Patterns")
            FillChildNode1(1, "MTF", "Attach Tags")
            FillChildNode1(1, "MTF", "Change Tags")
            FillChildNode1(1, "MTF", "Measurements")
            FillChildNode1(1, "MTF", "Alter Patterns")
            FillChildNode1(1, "MTF", "Pattern Labels")
            FillChildNode1(1, "MTF", "Saved Client Patterns")
            FillChildNode1(1, "MTF", "Edit Client Patterns")
            FillChildNode1(1, "MTF", "Print Client Patterns")
            FillChildNode1(1, "MTF", "RePrint Client Patterns")
            FillChildNode1(1, "MTF", "Pattern Design Pattern Viewer")
            FillChildNode1(1, "MTF", "Suggested Tags")
        End If

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetGRDHelpTree()
        FillRootNode(tvContents, 0, "GRD", "Grading   ")
        ' Topics only for CameoModule 3. The level-2 calls group under Measurement Method,
        ' Coordinate Method and Point Method in turn.
        If udtGlobal.CameoModule = 3 Then
            FillChildNode1(1, "GRD", "Grading Methods")
            FillChildNode1(1, "GRD", "Grading Tasks")
            FillChildNode1(1, "GRD", "Size Ranges")
            FillChildNode1(1, "GRD", "Measurement Method")
            FillChildNode2(2, "GRD", "Garment Types")
            FillChildNode2(2, "GRD", "Measurements")
            FillChildNode2(2, "GRD", "Size Tables")
            FillChildNode2(2, "GRD", "Arrange Patterns")
            FillChildNode2(2, "GRD", "Attach Tags")
            FillChildNode2(2, "GRD", "Change Tags")
            FillChildNode2(2, "GRD", "Suggested Tags")
            FillChildNode1(1, "GRD", "Coordinate Method")
            FillChildNode2(2, "GRD", "Coordinate System")
            FillChildNode2(2, "GRD", "Grade Rule Tables")
            FillChildNode2(2, "GRD", "Attach Grade Rules")
            FillChildNode2(2, "GRD", "Change Grade Rules")
            FillChildNode1(1, "GRD", "Point Method")
            FillChildNode2(2, "GRD", "Grade Objects")
            FillChildNode2(2, "GRD", "Find Tool")
            FillChildNode2(2, "GRD", "Rotate Tool")
            FillChildNode1(1, "GRD", "Grade Patterns")
            FillChildNode1(1, "GRD", "Saved Graded Nests")
            FillChildNode1(1, "GRD", "Edit Patterns")
            FillChildNode1(1, "GRD", "Pattern Labels")
            FillChildNode1(1, "GRD", "Print Graded Patterns")
            FillChildNode1(1, "GRD", "RePrint Graded Patterns")
            FillChildNode1(1, "GRD", "Pattern Design Pattern Viewer")
        End If

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetLYTHelpTree()
        FillRootNode(tvContents, 0, "LYT", "Marker Layout   ")
        ' Topics only for CameoModule 10, nested under Create Markers and Lay Marker.
        If udtGlobal.CameoModule = 10 Then
            FillChildNode1(1, "LYT", "Create Markers")
            FillChildNode2(2, "LYT", "Material Selection")
            FillChildNode2(2, "LYT", "Review Marker Setup")
            FillChildNode2(2, "LYT", "Align Grainlines")
            FillChildNode2(2, "LYT", "Lay All Patterns")
            FillChildNode1(1, "LYT", "Lay Marker")
            FillChildNode2(2, "LYT", "Change Marker Setup")
            FillChildNode2(2, "LYT", "Placement Tools")
            FillChildNode2(2, "LYT", "Pattern Constraints")
            FillChildNode2(2, "LYT", "Stripes/Plaids")
            FillChildNode2(2, "LYT", "Marker Guides")
            FillChildNode2(2, "LYT", "Marker Information")
            FillChildNode2(2, "LYT", "Marker Text")
            FillChildNode2(2, "LYT", "Calculate")
            FillChildNode1(1, "LYT", "Save Marker")
            FillChildNode1(1, "LYT", "Edit Marker")
            FillChildNode1(1, "LYT", "Print Marker")
            FillChildNode1(1, "LYT", "RePrint Marker")
        End If

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetLFLHelpTree()
        FillRootNode(tvContents, 0, "LFL", "Line for Line   ")
        ' Topics only for CameoModule 9, the same module that SetContentsHelpTree excludes from
        ' Measurements and Reports.
        If udtGlobal.CameoModule = 9 Then
            FillChildNode1(1, "LFL", "Create Tech Drawings")
            FillChildNode1(1, "LFL", "Edit Tech Drawings")
            FillChildNode1(1, "LFL", "File Formats")
            FillChildNode1(1, "LFL", "Croquis")
        End If

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetLibrariesHelpTree()
        FillRootNode(tvContents, 0, "LIB", "Pattern Libraries   ")
        FillChildNode1(1, "LIB", "Fit Garments")
        FillChildNode1(1, "LIB", "Women's Day Wear")
        FillChildNode1(1, "LIB", "Women's Knit Wear")
        FillChildNode1(1, "LIB", "Women's Body Wear")
        FillChildNode1(1, "LIB", "Men's Wear")
        FillChildNode1(1, "LIB", "Children's Wear")

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

        ' For these six modules, four more top-level sections follow Pattern Libraries. Save Style
        ' and Style Catalog are headings with no topics, so only the other two are expanded.
        Select Case udtGlobal.CameoModule
            Case 4, 5, 6, _
            7, 8, 11
                FillRootNode(tvContents, 0, "LIB", "Style Editor  ")
                FillChildNode1(1, "LIB", "Design Style")
                FillChildNode1(1, "LIB", "Style Sketches")
                FillChildNode1(1, "LIB", "Default Settings")

                FillChildNode1(1, "LIB", "Fit Garment Overlay")
                FillChildNode1(1, "LIB", "Show Full Screen")
                FillChildNode1(1, "LIB", "Style Summary")
                FillChildNode1(1, "LIB", "Designing for Knits")

                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

                FillRootNode(tvContents, 0, "LIB", "Save Style  ")

                FillRootNode(tvContents, 0, "LIB", "Style Catalog  ")

                FillRootNode(tvContents, 0, "LIB", "Print Style  ")
                FillChildNode1(1, "LIB", "Print Patterns")
                FillChildNode1(1, "LIB", "Reprint Patterns")
                ' This topic carries the "RPT" tag although it sits in a "LIB" section.
                FillChildNode1(1, "RPT", "Print Style Summary")

                If udtGlobal.HelpExpand Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
        End Select
    End Sub

    Private Sub SetReportsHelpTree()
        FillRootNode(tvContents, 0, "RPT", "Report Editor   ")
        FillChildNode1(1, "RPT", "Reports")
        FillChildNode1(1, "RPT", "File Formats")
        FillChildNode1(1, "RPT", "File Menu")
        FillChildNode1(1, "RPT", "Text Menu")
        FillChildNode1(1, "RPT", "Insert Menu")
        FillChildNode1(1, "RPT", "Page Layout Menu")
        FillChildNode1(1, "RPT", "Images")
        FillChildNode1(1, "RPT", "Tables")
        FillChildNode1(1, "RPT", "Print Preview")

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub SetPrintHelpTree()
        ' Adds two sections. All level-2 topics here fall under Print Screen, the last level-1
        ' node before them.
        FillRootNode(tvContents, 0, "PRN", "Print Patterns   ")
        FillChildNode1(1, "PRN", "File Formats")
        FillChildNode1(1, "PRN", "PDF Patterns")
        FillChildNode1(1, "PRN", "Print Screen")
        FillChildNode2(2, "PRN", "All to Black")
        FillChildNode2(2, "PRN", "Assembling the Patterns")
        FillChildNode2(2, "PRN", "Default Print Settings")
        FillChildNode2(2, "PRN", "Flip Patterns")
        FillChildNode2(2, "PRN", "Line Width")
        FillChildNode2(2, "PRN", "Middle Mouse Button")
        FillChildNode2(2, "PRN", "Page Numbering")
        FillChildNode2(2, "PRN", "Pop Up Menu")
        FillChildNode2(2, "PRN", "Printer Setup")
        FillChildNode2(2, "PRN", "Registration Marks")
        FillChildNode2(2, "PRN", "Rotate Patterns")
        FillChildNode2(2, "PRN", "Scale Patterns")
        FillChildNode2(2, "PRN", "Select Patterns")
        FillChildNode2(2, "PRN", "Select Pages")
        FillChildNode2(2, "PRN", "Update Preview")

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()

        ' RootNode now moves to the second section, so the following topics attach to RePrint
        ' Patterns.
        FillRootNode(tvContents, 0, "PRN", "RePrint Patterns   ")
        FillChildNode1(1, "PRN", "Reprint Pattern Design Patterns")
        FillChildNode1(1, "PRN", "Reprint Client Patterns")
        FillChildNode1(1, "PRN", "Reprint Graded Patterns")
        FillChildNode1(1, "PRN", "Reprint Marker Layouts")
        FillChildNode1(1, "PRN", "Reprint Library Patterns")

        If udtGlobal.HelpExpand Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand Then RootNode.EnsureVisible()
    End Sub

    Private Sub FillRootNode(ByVal tv As TreeView, ByVal imgIndex As Integer, _
                           ByVal sTag As String, ByVal sText As String)

        ' RootNode is replaced on every call, so later child calls attach only to the newest
        ' section.
        RootNode = tv.Nodes.Add(sText)
        ' Each root gets its own bold Font built from the tree's font. The trailing spaces in the
        ' labels give the bold text room, since labels are measured with the regular font.
        RootNode.NodeFont = New Font(tv.Font, FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag
    End Sub

    Private Sub FillChildNode1(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        ' Throws if no root has been added yet, because RootNode starts as Nothing.
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag
    End Sub

    Private Sub FillChildNode2(ByVal imgIndex As Integer, ByVal sTag As String, ByVal sText As String)
        ' Throws if FillChildNode1 has not yet run, because Nodx starts as Nothing.
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag
    End Sub

End Module
