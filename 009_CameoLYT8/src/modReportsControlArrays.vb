' Binds shared control references to the report forms, builds the fixed folder tree shown in the
' open and save report dialogs, and turns a chosen tree position into the current report folder. A
' Load...ControlArrays routine must run first, so that tvReports points at the right form's tree
' before LoadReportFilesTreeView fills it. The tree builders share the module-level nodes
' RootNode, Nodx and Nodx1, so each child attaches to the node most recently added at the level
' above. GetReportCurrentFilePath stores the resulting path in udtFilePaths, both as the last open
' or save path and as the current path.
Option Explicit On

Imports DevExpress.XtraRichEdit

Module modReportsControlArrays
    'Added v6.2.0 frmReport

    Friend tvReports As TreeView


    ''' <summary>
    ''' Cursor nodes for the tree builders: RootNode is the latest root, Nodx the latest first-level
    ''' child, and Nodx1 the latest second-level child.
    ''' </summary>
    Dim RootNode As TreeNode
    Dim Nodx As TreeNode
    Dim Nodx1 As TreeNode
    Dim Nodx2 As TreeNode

    Friend Sub LoadReportControlArrays()

        rtfEdit = frmReport.rtfEdit
        ctrlPrintLink = frmReport.PrintableComponentLink1
        ctrlPrintSys = frmReport.PrintingSystem1

    End Sub

    ''' <summary>
    ''' The open dialog takes its tree from frmOpenReport but still prints through frmReport's
    ''' components.
    ''' </summary>
    Friend Sub LoadOpenReportControlArrays()
        tvReports = frmOpenReport.tvReports
        ctrlPrintLink = frmReport.PrintableComponentLink1
        ctrlPrintSys = frmReport.PrintingSystem1

    End Sub

    ''' <summary>
    ''' The save dialog rebinds only tvReports and leaves the print references as they were.
    ''' </summary>
    Friend Sub LoadSaveReportControlArrays()

        tvReports = frmSaveReport.tvReports

    End Sub

    Friend Sub LoadReportFilesTreeView()

        Dim sTag As String

        ' Clearing first lets the tree be rebuilt on each call without duplicate nodes.
        tvReports.Nodes.Clear()

        ' Root nodes use image 0, and children use image 1 normally and 2 when selected. Each
        ' first-level child is tagged with its root's name.
        RootNode = tvReports.Nodes.Add("Charts")
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "Charts"

        sTag = RootNode.Tag.ToString
        FillChildNode1(sTag, "Children")
        FillChildNode1(sTag, "Men")
        FillChildNode1(sTag, "Women")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = tvReports.Nodes.Add("Reports")
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "Reports"

        sTag = RootNode.Tag.ToString
        FillChildNode1(sTag, "Clients")
        FillChildNode1(sTag, "Costing")
        FillChildNode1(sTag, "Materials")
        FillChildNode1(sTag, "Patterns")
        FillChildNode1(sTag, "PatternSpecs")
        FillChildNode1(sTag, "Rule Tables")
        FillChildNode1(sTag, "SewingSpecs")
        FillChildNode1(sTag, "Specs")
        FillChildNode1(sTag, "Styles")
        FillChildNode1(sTag, "Vendors")

        RootNode.ExpandAll()
        RootNode.EnsureVisible()

        RootNode = tvReports.Nodes.Add("Summaries")
        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0
        RootNode.Tag = "Summaries"

        sTag = RootNode.Tag.ToString
        FillChildNode1(sTag, "Women")

        ' From here the tag becomes the body type, so garment nodes under Women carry Women as
        ' their Tag, not Summaries. FillChildNode2 attaches to Nodx, the Women node just added, so
        ' this order must be kept.
        sTag = "Women"
        FillChildNode2(sTag, "Accessories")
        FillChildNode2(sTag, "Activewear")
        FillChildNode2(sTag, "Blouses")
        FillChildNode2(sTag, "Collections")
        FillChildNode2(sTag, "Dresses")
        FillChildNode2(sTag, "FitGarments")
        FillChildNode2(sTag, "Foundation")
        FillChildNode2(sTag, "Jackets")
        FillChildNode2(sTag, "Jumpsuits")
        FillChildNode2(sTag, "Pants")
        FillChildNode2(sTag, "Sheaths")
        FillChildNode2(sTag, "Skirts")
        FillChildNode2(sTag, "Swimwear")
        FillChildNode2(sTag, "Tops")


        ' Adding Men moves Nodx, so the garment nodes that follow land under Men; the same holds
        ' for Children below.
        FillChildNode1(RootNode.Tag.ToString, "Men")
        sTag = "Men"
        FillChildNode2(sTag, "Accessories")
        FillChildNode2(sTag, "FitGarments")
        FillChildNode2(sTag, "Jackets")
        FillChildNode2(sTag, "Jumpsuits")
        FillChildNode2(sTag, "Pants")
        FillChildNode2(sTag, "Shirts")


        FillChildNode1(RootNode.Tag.ToString, "Children")
        sTag = "Children"
        FillChildNode2(sTag, "Accessories")
        FillChildNode2(sTag, "Dresses")
        FillChildNode2(sTag, "FitGarments")
        FillChildNode2(sTag, "Infants")
        FillChildNode2(sTag, "Jackets")
        FillChildNode2(sTag, "Jumpsuits")
        FillChildNode2(sTag, "Pants")
        FillChildNode2(sTag, "Skirts")
        FillChildNode2(sTag, "Swimwear")
        FillChildNode2(sTag, "Toddlers")
        FillChildNode2(sTag, "Tops")


        RootNode.ExpandAll()
        RootNode.EnsureVisible()
        ' The first root, Charts, is selected once all three roots are built.
        tvReports.SelectedNode = tvReports.Nodes(0)

    End Sub

    ''' <summary>
    ''' Adds a child of the current RootNode and leaves it in Nodx for FillChildNode2 to attach to.
    ''' </summary>
    Private Sub FillChildNode1(ByVal sTag As String, ByVal sText As String)

        Nodx = RootNode.Nodes.Add(sText)
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sTag


    End Sub
    Private Sub FillChildNode2(ByVal sTag As String, ByVal sText As String)
        Nodx1 = Nodx.Nodes.Add(sText)
        Nodx1.ImageIndex = 1
        Nodx1.SelectedImageIndex = 2
        Nodx1.Tag = sTag

    End Sub
    Private Sub FillChildNode3(ByVal sTag As String, ByVal sText As String)
        Nodx2 = Nodx1.Nodes.Add(sText)
        Nodx2.ImageIndex = 1
        Nodx2.SelectedImageIndex = 2
        Nodx2.Tag = sTag

    End Sub

    ''' <summary>
    ''' Builds a folder from the tree selection. Example: Summaries, Women, Dresses gives
    ''' gsSystemPath\Styles\Summaries\Women\Dresses\. For Charts and Reports the root name is not
    ''' part of the path, so Charts, Charts, Men gives gsSystemPath\Charts\Men\.
    ''' </summary>
    Friend Sub GetReportCurrentFilePath(ByVal iDialogType As Integer, ByVal sRootNode As String, ByVal sParent As String, ByVal sChild As String)

        Try
            ' Only DialogTypeNum.Open updates the open path; every other dialog type is treated as
            ' a save.
            Select Case iDialogType
                Case DialogTypeNum.Open
                    Select Case sRootNode
                        Case "Charts"
                            udtFilePaths.LastReportOpenPath = gsSystemPath & "\" & sParent & "\" & sChild & "\"
                        Case "Reports"
                            udtFilePaths.LastReportOpenPath = gsSystemPath & "\Styles\" & sParent & "\" & sChild & "\"
                        Case "Summaries"
                            udtFilePaths.LastReportOpenPath = gsSystemPath & "\Styles\" & sRootNode & "\" & sParent & "\" & sChild & "\"
                    End Select
                    ' An unknown root leaves LastReportOpenPath unchanged, and ReportCurrPath
                    ' still copies that earlier value.
                    udtFilePaths.ReportCurrPath = udtFilePaths.LastReportOpenPath

                Case Else
                    Select Case sRootNode
                        Case "Charts"
                            udtFilePaths.LastReportSavePath = gsSystemPath & "\" & sParent & "\" & sChild & "\"
                        Case "Reports"
                            udtFilePaths.LastReportSavePath = gsSystemPath & "\Styles\" & sParent & "\" & sChild & "\"
                        Case "Summaries"
                            udtFilePaths.LastReportSavePath = gsSystemPath & "\Styles\" & sRootNode & "\" & sParent & "\" & sChild & "\"
                    End Select
                    udtFilePaths.ReportCurrPath = udtFilePaths.LastReportSavePath
            End Select

        Catch ex As Exception
            ' Errors are written to messages.txt through GeneralErrorNoDialog, so the user sees no
            ' dialog.
            Call GeneralErrorNoDialog(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub


End Module
