''' <summary>
''' Builds the help contents tree and fills the contents combo list. SetContentsHelpTree reads the
''' topic flags in udtContents and the current module in udtGlobal, then calls one builder per
''' section in a fixed order, and that order becomes the order of the root nodes. Every builder goes
''' through the same three helpers, which share module fields holding the latest node at each depth.
''' A root must be added before its children, and a second-level child attaches to whichever
''' first-level child was added last. Whether each section is expanded follows udtGlobal.HelpExpand.
''' </summary>
Module modContentsHelpTrees

    ''' <summary>
    ''' Last first-level child added; FillChildNode2 nests its nodes under it.
    ''' </summary>
    Private Nodx As System.Windows.Forms.TreeNode
    Private Nodx1 As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' Newest root; each FillRootNode call replaces it, and FillChildNode1 always adds under it.
    ''' </summary>
    Private RootNode As System.Windows.Forms.TreeNode

    Friend Sub LoadContentsCombo()

        ' Entries are appended in this order, so index 0 is "View All Topics" and index 11 is
        ' "View Printing".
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

        Try

            ' Each section is added when its own flag or All is set. VB's Or evaluates both sides,
            ' which does no harm here because both sides are plain reads.
            If udtContents.SysMgr = True Or udtContents.All = True Then SetSysMgrHelpTree()
            If udtContents.StyleMgr = True Or udtContents.All = True Then SetStyleMgrHelpTree()
            If udtContents.Specs = True Or udtContents.All = True Then SetSpecsHelpTree()
            ' One of the two pattern-design builders runs on every call. The contents version runs
            ' when All, the PDS flag or the PDS module applies; otherwise the short two-topic tree
            ' from SetPDSHelpTree is used.
            If udtContents.All = True Or udtContents.PDS = True Or udtGlobal.CameoModule = CurrentModule.PDS Then
                '09/11/2011
                SetPDSContentsTree()
            Else
                SetPDSHelpTree()
            End If
            If udtContents.GRD = True Or udtContents.All = True Then SetGRDHelpTree()
            If udtContents.MTF = True Or udtContents.All = True Then SetMTFHelpTree()
            If udtContents.LYT = True Or udtContents.All = True Then SetLYTHelpTree()
            If udtContents.LFL = True Or udtContents.All = True Then SetLFLHelpTree()
            If udtContents.Libraries = True Or udtContents.All = True Then SetLibrariesHelpTree()
            ' Measurements is skipped entirely in the PDS and APP modules. Elsewhere it needs
            ' SysMgr, Libraries, Meas or All; for example, the GRD module with only Libraries set
            ' still adds it.
            If udtGlobal.CameoModule <> CurrentModule.PDS And _
                    udtGlobal.CameoModule <> CurrentModule.APP Then
                If udtContents.SysMgr = True Or udtContents.Libraries = True Or _
                    udtContents.Meas = True Or udtContents.All = True Then SetMeasurementsHelpTree()
            End If
            ' Print topics need a module other than PDS, APP and OrderEntry. Unlike the sections
            ' above, they ignore the udtContents flags.
            If udtGlobal.CameoModule <> CurrentModule.PDS And _
                    udtGlobal.CameoModule <> CurrentModule.APP Then
                If udtGlobal.CameoModule <> CurrentModule.OrderEntry Then SetPrintHelpTree()
            End If
            ' Report Editor is added in every module except PDS and APP, again regardless of
            ' flags, and it ends up as the last root.
            If udtGlobal.CameoModule <> CurrentModule.PDS And _
                    udtGlobal.CameoModule <> CurrentModule.APP Then SetReportsHelpTree()
            ' If no root had been added, Item(0) would throw, and the Catch below would report it.
            tvContents.SelectedNode = tvContents.Nodes.Item(0) 'Select first node.


        Catch ex As Exception

            ' Yields this method's name, SetContentsHelpTree, so GeneralError can label the
            ' failure.
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, ex)

        End Try

    End Sub
    Private Sub SetSysMgrHelpTree()

        ' Image index 0 marks roots, 1 first-level children and 2 second-level children, here and
        ' in every builder below. The trailing spaces pad the bold root label.
        FillRootNode(tvContents, 0, "SysMgr", "System Manager" & Space(3))
        FillChildNode1(1, "SysMgr", "Program Help")
        ' These three go under "Program Help", the node from the last FillChildNode1 call; the
        ' five after "System Settings" go under that node instead.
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

        ' Both calls run only when HelpExpand is set; otherwise the section stays collapsed.
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    ''' <summary>
    ''' Friend, unlike the other builders, so code outside this module can call it; tvContents must
    ''' already exist when it does.
    ''' </summary>
    Friend Sub SetMeasurementsHelpTree()

        FillRootNode(tvContents, 0, "Measures", "Measurements" & Space(3))
        FillChildNode1(1, "Measures", "Taking Measurements")
        FillChildNode1(1, "Measures", "Chart Functions")
        FillChildNode1(1, "Measures", "Optional Bra Measures")
        FillChildNode1(1, "Measures", "Measurement Videos")
        FillChildNode1(1, "Measures", "Optional Data")
        FillChildNode1(1, "Measures", "Chart Photos")
        FillChildNode1(1, "Measures", "Chart Summary")
        FillChildNode1(1, "Measures", "Standard Meas. Charts")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetStyleMgrHelpTree()

        FillRootNode(tvContents, 0, "SM", "Style Manager" & Space(3))
        FillChildNode1(1, "SM", "Style Sheets")
        ' Tags vary within this section: one second-level node carries "LFL" and one carries an
        ' empty tag, while the rest carry "SM".
        FillChildNode2(2, "SM", "Sketches")
        FillChildNode2(2, "LFL", "Tech Drawings")
        FillChildNode2(2, "", "Color Palettes")
        FillChildNode2(2, "SM", "Schedules")
        FillChildNode2(2, "SM", "Patterns")
        FillChildNode2(2, "SM", "Reports")
        FillChildNode2(2, "SM", "Overview")
        ' Expansion is repeated after each group. The final pair runs once all three groups exist,
        ' so with HelpExpand set the whole section ends up expanded.
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()
        FillChildNode1(1, "SM", "Pattern Sheets")
        FillChildNode2(2, "SM", "Setup")
        FillChildNode2(2, "SM", "Adding Patterns")
        FillChildNode2(2, "SM", "Pattern Information")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()
        FillChildNode1(1, "SM", "Materials Sheets")
        FillChildNode2(2, "SM", "Create/Edit Materials")
        FillChildNode2(2, "SM", "Swatches")
        FillChildNode2(2, "SM", "Stripes/Plaids")
        FillChildNode2(2, "SM", "Vendors")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetSpecsHelpTree()

        FillRootNode(tvContents, 0, "Specs", "Specification Sheets" & Space(3))

        ' The root is always added, but its five children appear only in the SysMgr module;
        ' elsewhere "Specification Sheets" is a single leaf node.
        If udtGlobal.CameoModule = CurrentModule.SysMgr Then

            FillChildNode1(1, "Specs", "Garment Specifications")
            FillChildNode1(1, "Specs", "Sewing Specifications")
            FillChildNode1(1, "Specs", "Pattern Specifications")
            FillChildNode1(1, "Specs", "Cost Sheets")
            FillChildNode1(1, "Specs", "Templates")

        End If

        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetPDSHelpTree()

        ' Shorter pattern-design section, used when SetContentsHelpTree does not take the contents
        ' version.
        FillRootNode(tvContents, 0, "PDS", "Pattern Design" & Space(3))
        FillChildNode1(1, "PDS", "Digital Flat Pattern")
        FillChildNode1(1, "PDS", "Pattern Classes")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()


    End Sub
    Private Sub SetMTFHelpTree()

        FillRootNode(tvContents, 0, "MTF", "Made to Fit" & Space(3))

        ' Children appear only in the MTF module; in any other module Made to Fit shows as a
        ' childless root.
        If udtGlobal.CameoModule = CurrentModule.MTF Then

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

        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetGRDHelpTree()

        FillRootNode(tvContents, 0, "GRD", "Grading" & Space(3))

        ' Grading details appear only in the GRD module. Second-level items join the most recent
        ' first-level node: "Garment Types" through "Suggested Tags" go under "Measurement
        ' Method", the next four under "Coordinate Method", and the three tools under "Point
        ' Method".
        If udtGlobal.CameoModule = CurrentModule.GRD Then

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

        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetLYTHelpTree()

        FillRootNode(tvContents, 0, "LYT", "Marker Layout" & Space(3))

        ' Only in the MLYT module. "Material Selection" to "Lay All Patterns" fall under "Create
        ' Markers", and the next eight fall under "Lay Marker".
        If udtGlobal.CameoModule = CurrentModule.MLYT Then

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

        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetLFLHelpTree()

        FillRootNode(tvContents, 0, "LFL", "Line for Line" & Space(3))

        ' Line for Line gets its four children only in the LFL module.
        If udtGlobal.CameoModule = CurrentModule.LFL Then

            FillChildNode1(1, "LFL", "Create Tech Drawings")
            FillChildNode1(1, "LFL", "Edit Tech Drawings")
            FillChildNode1(1, "LFL", "File Formats")
            FillChildNode1(1, "LFL", "Croquis")

        End If

        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetLibrariesHelpTree()

        FillRootNode(tvContents, 0, "LIB", "Pattern Libraries" & Space(3))
        FillChildNode1(1, "LIB", "Fit Garments")
        FillChildNode1(1, "LIB", "Women's Day Wear")
        FillChildNode1(1, "LIB", "Women's Knit Wear")
        FillChildNode1(1, "LIB", "Women's Body Wear")
        FillChildNode1(1, "LIB", "Men's Wear")
        FillChildNode1(1, "LIB", "Children's Wear")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

        ' Compares the module against raw numbers; values 4 to 8 and 11 add four more roots after
        ' Pattern Libraries. For example, module value 6 gives five roots from this method, while
        ' value 9 gives one.
        Select Case udtGlobal.CameoModule
            Case 4 To 8, 11

                FillRootNode(tvContents, 0, "LIB", "Style Editor" & Space(2))
                FillChildNode1(1, "LIB", "Design Style")
                FillChildNode1(1, "LIB", "Style Sketches")
                FillChildNode1(1, "LIB", "Default Settings")
                FillChildNode1(1, "LIB", "Fit Garment Overlay")
                FillChildNode1(1, "LIB", "Show Full Screen")
                FillChildNode1(1, "LIB", "Style Summary")
                FillChildNode1(1, "LIB", "Designing for Knits")
                If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

                ' Two roots are added in a row with no children between them. "Save Style" becomes
                ' a leaf, and so does "Style Catalog", because the next FillRootNode replaces
                ' RootNode at once; the three children that follow attach to "Print Style".
                FillRootNode(tvContents, 0, "LIB", "Save Style" & Space(2))
                FillRootNode(tvContents, 0, "LIB", "Style Catalog" & Space(2))
                FillRootNode(tvContents, 0, "LIB", "Print Style" & Space(2))
                FillChildNode1(1, "LIB", "Print Patterns")
                FillChildNode1(1, "LIB", "Reprint Patterns")
                ' This child carries the "RPT" tag even though it sits in the library section.
                FillChildNode1(1, "RPT", "Print Style Summary")
                If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
                If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

        End Select

    End Sub
    Private Sub SetReportsHelpTree()

        ' A single flat section of nine first-level topics.
        FillRootNode(tvContents, 0, "RPT", "Report Editor" & Space(3))
        FillChildNode1(1, "RPT", "Reports")
        FillChildNode1(1, "RPT", "File Formats")
        FillChildNode1(1, "RPT", "File Menu")
        FillChildNode1(1, "RPT", "Text Menu")
        FillChildNode1(1, "RPT", "Insert Menu")
        FillChildNode1(1, "RPT", "Page Layout Menu")
        FillChildNode1(1, "RPT", "Images")
        FillChildNode1(1, "RPT", "Tables")
        FillChildNode1(1, "RPT", "Print Preview")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub SetPrintHelpTree()

        FillRootNode(tvContents, 0, "PRN", "Print Patterns" & Space(3))
        FillChildNode1(1, "PRN", "File Formats")
        FillChildNode1(1, "PRN", "PDF Patterns")
        ' All fifteen second-level items that follow attach to "Print Screen", the last
        ' first-level node added.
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
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

        ' Second root of the print section, added right after the first so the two appear
        ' together; its five children sit at first level.
        FillRootNode(tvContents, 0, "PRN", "RePrint Patterns" & Space(3))
        FillChildNode1(1, "PRN", "Reprint Pattern Design Patterns")
        FillChildNode1(1, "PRN", "Reprint Client Patterns")
        FillChildNode1(1, "PRN", "Reprint Graded Patterns")
        FillChildNode1(1, "PRN", "Reprint Marker Layouts")
        FillChildNode1(1, "PRN", "Reprint Library Patterns")
        If udtGlobal.HelpExpand = True Then RootNode.ExpandAll()
        If udtGlobal.HelpExpand = True Then RootNode.EnsureVisible()

    End Sub
    Private Sub FillRootNode(ByVal tv As System.Windows.Forms.TreeView, _
                            ByVal imgIndex As Integer, _
                            ByVal sTag As String, _
                            ByVal sText As String)

        RootNode = tv.Nodes.Add(sText)
        ' A new Font is made from the tree's font on each call, changing only the style to bold.
        RootNode.NodeFont = New System.Drawing.Font(tv.Font, System.Drawing.FontStyle.Bold)
        RootNode.ImageIndex = imgIndex
        ' Setting SelectedImageIndex to the same value keeps the icon unchanged when the node is
        ' selected.
        RootNode.SelectedImageIndex = imgIndex
        RootNode.Tag = sTag

    End Sub
    Private Sub FillChildNode1(ByVal imgIndex As Integer, _
                               ByVal sTag As String, _
                               ByVal sText As String)

        ' RootNode must already be set by FillRootNode; if it is still Nothing, this line throws a
        ' NullReferenceException.
        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = imgIndex
        Nodx.SelectedImageIndex = imgIndex
        Nodx.Tag = sTag

    End Sub
    Private Sub FillChildNode2(ByVal imgIndex As Integer, _
                               ByVal sTag As String, _
                               ByVal sText As String)

        ' Depends on a prior FillChildNode1 call. The new node goes under whatever child that call
        ' left in Nodx, even if that child belongs to an earlier root.
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = imgIndex
        Nodx1.SelectedImageIndex = imgIndex
        Nodx1.Tag = sTag

    End Sub


End Module
