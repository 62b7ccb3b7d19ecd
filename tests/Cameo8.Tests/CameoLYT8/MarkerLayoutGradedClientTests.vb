' Drives the layout setup form, the size-quantity and select dialogs and the yardage editor
' through button clicks, on a graded style and a client-altered style, and checks the shared
' layout globals and the placed CAD symbols they leave behind. Each fact first fills udtLayout and
' the per-style arrays (gbPatternList, giSizesQty, gsClientList, giClientCount), either through
' frmLayoutSetup or directly with NewLayoutOfSample. It then opens the editor, which lays pieces
' into gActiveCAD from those globals. Modal dialogs are answered by handlers armed with
' AnswerModalSoon before the click that opens them. Values are copied into locals and the form is
' disposed before any Assert, so a failing check still closes the form.
Imports Xunit

Namespace Global.CameoLYT8.Tests

    ''' <summary>
    ''' Marker Layout's Client and Graded layouts, through its own code, on the sample style LYT100
    ''' (graded in Misses 6-16, altered for the client Jane Doe: Styles\Patterns\Nests\Women\LYT100.grd,
    ''' Styles\Patterns\Clients\Women\LYT100_Jane Doe.mtf).
    ''' </summary>
    <Collection("CameoLYT8")>
    Public Class MarkerLayoutGradedClientTests

        ''' <summary>
        ''' xUnit builds a new instance for each fact, so this runs before every test: it starts the
        ''' application, sets the Women body type and clears the per-style lists so quantities,
        ''' piece choices and clients from an earlier fact do not carry over. The class's collection
        ''' attribute keeps these facts from running in parallel, which matters because they all
        ''' share these globals.
        ''' </summary>
        Public Sub New()
            MarkerLayoutStart.Start()
            udtGlobal.BodyType = BodyTypeNum.Women
            MarkerLayoutStart.ClearSetupLists()
        End Sub

        ''' <summary>
        ''' Opens the setup form as an MDI child of the main form and picks the layout type by its
        ''' combo index (GRADED_OPTION, CLIENT_OPTION or BASE_OPTION below). DoEvents lets the shown
        ''' form process pending messages, and the type is set last, so the style tree the facts
        ''' then read is the one for that type.
        ''' </summary>
        Private Function OpenSetup(ByVal iLayoutType As Integer) As frmLayoutSetup
            Dim frm = My.Forms.frmLayoutSetup
            frm.MdiParent = My.Forms.frmMain
            frm.Show()
            Application.DoEvents()
            frm.cboLayoutType.SelectedIndex = iLayoutType
            Return frm
        End Function

        ''' <summary>A one-style layout of LYT100 with both pieces, in the module given (4 graded, 5 client).</summary>
        Private Sub NewLayoutOfSample(ByVal sName As String, ByVal iLayoutType As Integer, ByVal iModule As Integer)
            ' Replaces udtLayout rather than editing it, so fields set by an earlier fact start
            ' from their defaults; ExplodeOnFabric overwrites the 45 width afterwards.
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = sName
            udtLayout.LayoutType = iLayoutType
            udtLayout.FWidth = 45
            udtLayout.FLength = 36
            udtLayout.StyleCount = 1
            ' The three lists get 101 slots (0 to 100), so callers can fill slot 1 for a second
            ' style without another ReDim.
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            udtLayout.StylesList(0) = "LYT100"
            udtLayout.ModuleList(0) = iModule
            ' Only a graded (Nests) style carries a size range; for a client style the size slot
            ' stays empty.
            If iModule = PatternTypeNum.Nests Then udtLayout.SizesList(0) = "Misses 6-16"
            ' Both pieces of style slot 0 are chosen: the first index is the style slot, the
            ' second the piece.
            gbPatternList(0, 0) = True
            gbPatternList(0, 1) = True
            gbLayAllPatterns = True
        End Sub

        ''' <summary>
        ''' Opening the editor is what lays the pieces: facts read gActiveCAD right after this
        ''' returns, so the layout globals must be set before it is called.
        ''' </summary>
        Private Function OpenEditor() As frmYardage
            Dim frm = My.Forms.frmYardage
            frm.MdiParent = My.Forms.frmMain
            frm.Show()
            Application.DoEvents()
            Return frm
        End Function

        ' A graded layout lists the graded style with its size range; frmSizeQty sets the
        ' quantities and Add keeps them with the style
        <Fact>
        Public Sub GradedLayoutQuantitiesSetInSizeQty()
            Dim frm = OpenSetup(GRADED_OPTION)
            ' Clicking the style node fills lvwSizes with the six sizes of its range (6 to 16) and
            ' enables Set Qty.
            MarkerLayoutStart.ClickNode(frm.tvStyles, frm.tvStyles.Nodes("Blouses").Nodes("LYT100"))
            Assert.Equal(6, frm.lvwSizes.Items.Count)
            Assert.True(frm.btnSetQty.Enabled)
            ' Armed before Set Qty is pressed. txtQty1 and txtQty2 feed giSizesQty(0, 1) and (0,
            ' 2), the sizes 8 and 10; Save stores them and Done closes the dialog.
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmSizeQty,
                                              Sub(f)
                                                  Dim q = DirectCast(f, frmSizeQty)
                                                  q.txtQty1.Text = "2"
                                                  q.txtQty2.Text = "1"
                                                  q.btnSave.PerformClick()
                                                  q.btnDone.PerformClick()
                                              End Sub)
            frm.btnSetQty.PerformClick()
            ' Row 1 is size 8, and subitem 1 is its quantity column.
            Assert.Equal("2", frm.lvwSizes.Items(1).SubItems(1).Text)
            ' Only the first piece is chosen, so gbPatternList(0, 1) is expected False even though
            ' the style has two pieces.
            frm.lstPatterns.SetSelected(0, True)
            frm.btnAdd.PerformClick()
            Dim iCount As Integer = udtLayout.StyleCount
            frm.Dispose()
            Assert.Equal(1, iCount)
            ' Adding to a graded layout records the style under the Nests module with its size
            ' range. The dialog's quantities end up in row 0 of giSizesQty, indexed by size
            ' position.
            Assert.Equal(CInt(PatternTypeNum.Nests), udtLayout.ModuleList(0))
            Assert.Equal("Misses 6-16", udtLayout.SizesList(0))
            Assert.Equal(2, giSizesQty(0, 1))
            Assert.Equal(1, giSizesQty(0, 2))
            Assert.True(gbPatternList(0, 0))
            Assert.False(gbPatternList(0, 1))
        End Sub

        ' A quantity changed after Save is not dropped by Done: Done asks first, and
        ' after a second Save the list shows the new quantity
        <Fact>
        Public Sub SizeQtyChangedAfterSaveAskedBeforeDone()
            Dim frm = OpenSetup(GRADED_OPTION)
            MarkerLayoutStart.ClickNode(frm.tvStyles, frm.tvStyles.Nodes("Blouses").Nodes("LYT100"))
            Dim sAsked As String = ""
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmSizeQty,
                                              Sub(f)
                                                  Dim q = DirectCast(f, frmSizeQty)
                                                  ' Quantity 2 is saved and then changed to 3 without
                                                  ' saving, which is the unsaved change Done must ask
                                                  ' about.
                                                  q.txtQty1.Text = "2"
                                                  q.btnSave.PerformClick()
                                                  q.txtQty1.Text = "3"
                                                  ' Armed before the first Done: it records the
                                                  ' question's text and answers btn1. The handler then
                                                  ' saves and presses Done again, so the size dialog
                                                  ' must stay open under btn1.
                                                  MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmDialog,
                                                                                    Sub(d)
                                                                                        sAsked = DirectCast(d, frmDialog).lblInfo.Text
                                                                                        DirectCast(d, frmDialog).btn1.PerformClick()
                                                                                    End Sub)
                                                  q.btnDone.PerformClick()
                                                  q.btnSave.PerformClick()
                                                  q.btnDone.PerformClick()
                                              End Sub)
            frm.btnSetQty.PerformClick()
            ' Item 1 (size 8) must show 3, the value of the second Save, not the 2 saved first.
            Dim sQty As String = frm.lvwSizes.Items(1).SubItems(1).Text
            frm.Dispose()
            Assert.Contains("not been saved", sAsked)
            Assert.Equal("3", sQty)
        End Sub

        ' A graded style with no size quantity is not added
        <Fact>
        Public Sub GradedStyleWithoutQuantitiesRefused()
            Dim frm = OpenSetup(GRADED_OPTION)
            MarkerLayoutStart.ClickNode(frm.tvStyles, frm.tvStyles.Nodes("Blouses").Nodes("LYT100"))
            frm.lstPatterns.SetSelected(0, True)
            ' Cleared so the check below cannot match text left by an earlier dialog;
            ' ClickDialogButtonSoon dismisses the message Add raises, and its text is expected in
            ' sDialogText.
            MarkerLayoutStart.sDialogText = ""
            MarkerLayoutStart.ClickDialogButtonSoon()
            frm.btnAdd.PerformClick()
            ' Read before Dispose, since the list belongs to the form.
            Dim iListed As Integer = frm.lstSelectedStyles.Items.Count
            frm.Dispose()
            Assert.Contains("at least one size", MarkerLayoutStart.sDialogText)
            Assert.Equal(0, iListed)
        End Sub

        ' A style added after another was deleted takes a slot of its own, so the
        ' style still listed stays in the layout
        <Fact>
        Public Sub StyleAddedAfterDeleteKeepsListedStyle()
            Dim frm = OpenSetup(BASE_OPTION)
            ' Fills slots 0 and 1 with MTF100 and LYT100, with only the first piece of each.
            For Each sStyle As String In {"MTF100", "LYT100"}
                MarkerLayoutStart.ClickNode(frm.tvStyles, frm.tvStyles.Nodes("Blouses").Nodes(sStyle))
                frm.lstPatterns.SetSelected(0, True)
                frm.btnAdd.PerformClick()
            Next
            ' Deletes MTF100 in slot 0. btn2 is the answer under which the delete goes ahead, as
            ' the result below expects.
            frm.lstSelectedStyles.SelectedIndex = 0
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmDialog, Sub(f) DirectCast(f, frmDialog).btn2.PerformClick())
            frm.btnDelete.PerformClick()
            ' Re-adding MTF100 leaves LYT100 alone. With slots 0 "Deleted", 1 LYT100 and 2 MTF100,
            ' and StyleCount 3, the filter below yields LYT100 then MTF100.
            MarkerLayoutStart.ClickNode(frm.tvStyles, frm.tvStyles.Nodes("Blouses").Nodes("MTF100"))
            frm.lstPatterns.SetSelected(0, True)
            frm.btnAdd.PerformClick()
            Dim styles As New List(Of String)
            ' Deleted slots keep the marker "Deleted" in StylesList and still count in StyleCount,
            ' so they are skipped here.
            For i As Integer = 0 To udtLayout.StyleCount - 1
                If udtLayout.StylesList(i) <> "Deleted" Then styles.Add(udtLayout.StylesList(i))
            Next
            frm.Dispose()
            Assert.Equal(New String() {"LYT100", "MTF100"}, styles.ToArray())
        End Sub

        ' A client layout lists the made-to-fit style and its client files; Add keeps the
        ' client chosen
        <Fact>
        Public Sub ClientLayoutListsClientFiles()
            Dim frm = OpenSetup(CLIENT_OPTION)
            Dim styles As New List(Of String)
            ' Gathers the Tag of every style node under each category before any click. A client
            ' layout offers LYT100, which has a client file, and not MTF100.
            For Each n As TreeNode In frm.tvStyles.Nodes
                For Each c As TreeNode In n.Nodes
                    styles.Add(CStr(c.Tag))
                Next
            Next
            MarkerLayoutStart.ClickNode(frm.tvStyles, frm.tvStyles.Nodes("Blouses").Nodes("LYT100"))
            ' The first client entry is kept for the name check. Choosing it and both pieces
            ' before Add fills gsClientList and giClientCount for slot 0.
            Dim sClient As String = frm.lstClients.Items(0).ToString
            frm.lstClients.SetSelected(0, True)
            frm.lstPatterns.SetSelected(0, True)
            frm.lstPatterns.SetSelected(1, True)
            frm.btnAdd.PerformClick()
            frm.Dispose()
            Assert.Contains("LYT100", styles)
            Assert.DoesNotContain("MTF100", styles)
            Assert.Equal("LYT100_Jane Doe", sClient)
            Assert.Equal(CInt(PatternTypeNum.MTf), udtLayout.ModuleList(0))
            Assert.Equal("LYT100_Jane Doe", gsClientList(0, 0))
            Assert.Equal(1, giClientCount(0, 0))
        End Sub

        ' A graded layout lays each chosen size of each piece as often as its quantity,
        ' and lists them in the pattern tree
        <Fact>
        Public Sub GradedEditorLaysSizesByQuantity()
            NewLayoutOfSample("LYT Graded", GRADED_OPTION, PatternTypeNum.Nests)
            ' Two of size 8 and one of size 10; size 6 (index 0) and the other sizes stay at 0.
            giSizesQty(0, 1) = 2
            giSizesQty(0, 2) = 1
            Dim frm = OpenEditor()
            ' Placed symbols are named by piece, size and a trailing 1. A quantity of 2 places
            ' FRONT_8_1 twice, so its count is 2; BACK_10_1 is 1, and FRONT_6_1, with no quantity,
            ' is 0.
            Dim iFront8 As Integer = gActiveCAD.GetSymbolPlacementCount("FRONT_8_1")
            Dim iBack10 As Integer = gActiveCAD.GetSymbolPlacementCount("BACK_10_1")
            Dim iFront6 As Integer = gActiveCAD.GetSymbolPlacementCount("FRONT_6_1")
            ' The pattern tree's first root must list the graded symbol by name, and Select by
            ' Size is enabled for a graded layout.
            Dim bNode As Boolean = frm.tvPatterns.Nodes(0).Nodes.Cast(Of TreeNode).Any(Function(n) n.Text = "FRONT_8_1")
            Dim bSizeSelect As Boolean = frm.btnSizeSelect.Enabled
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.Equal(2, iFront8)
            Assert.Equal(1, iBack10)
            Assert.Equal(0, iFront6)
            Assert.True(bNode)
            Assert.True(bSizeSelect)
        End Sub

        ' The review counts a graded style's pieces once for each size laid, and a client
        ' style's once for each client
        <Fact>
        Public Sub ReviewCountsGradedAndClientPieces()
            NewLayoutOfSample("LYT Review", GRADED_OPTION, PatternTypeNum.Nests)
            ' Slot 1 holds LYT100 again, as a client (MTf) style with both pieces and one client
            ' file.
            udtLayout.StyleCount = 2
            udtLayout.StylesList(1) = "LYT100"
            udtLayout.ModuleList(1) = PatternTypeNum.MTf
            gbPatternList(1, 0) = True
            gbPatternList(1, 1) = True
            gsClientList(1, 0) = "LYT100_Jane Doe"
            giClientCount(1, 1) = 1
            ' Worked total: slot 0 lays 2 pieces in 3 copies (2 of size 8 plus 1 of size 10),
            ' which is 6, and slot 1 lays 2 pieces for 1 client, which is 2. TotalPieceCount must
            ' therefore be 8.
            giSizesQty(0, 1) = 2
            giSizesQty(0, 2) = 1
            Dim frm = My.Forms.frmLayoutReview
            frm.MdiParent = My.Forms.frmMain
            frm.Show()
            Application.DoEvents()
            ' The review form sets TotalPieceCount on udtLayout while it is shown, so it is read
            ' after DoEvents.
            Dim iTotal As Integer = udtLayout.TotalPieceCount
            frm.Dispose()
            Assert.Equal(2 * 3 + 2 * 1, iTotal)
        End Sub

        ' Select by size lists the sizes laid of each graded style
        <Fact>
        Public Sub SelectBySizeListsLaidSizes()
            NewLayoutOfSample("LYT Sizes", GRADED_OPTION, PatternTypeNum.Nests)
            giSizesQty(0, 1) = 2
            giSizesQty(0, 2) = 1
            Dim frm = OpenEditor()
            Dim sTitle As String = ""
            Dim items As New List(Of String)
            ' Records the dialog's caption and list, then closes it with Done without selecting
            ' anything.
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmSizeSelect,
                                              Sub(f)
                                                  Dim s = DirectCast(f, frmSizeSelect)
                                                  sTitle = s.Text
                                                  For Each o As Object In s.lstSizes.Items
                                                      items.Add(o.ToString)
                                                  Next
                                                  s.btnDone.PerformClick()
                                              End Sub)
            frm.btnSizeSelect.PerformClick()
            frm.Dispose()
            DeleteLayoutRecord()
            ' Only sizes with a non-zero quantity are listed, smallest first, each as style name
            ' plus "Size" and the size.
            Assert.Equal("Select by Size", sTitle)
            Assert.Equal({"LYT100 Size 8", "LYT100 Size 10"}, items.ToArray)
        End Sub

        ' Select by style selects the pieces of the style picked, and only those
        <Fact>
        Public Sub SelectByStyleSelectsItsPieces()
            ' Built by hand instead of with NewLayoutOfSample because it needs a base layout of
            ' the same style twice, in slots 0 and 1.
            udtLayout = New modStructures.NewLayout
            udtLayout.Name = "LYT Styles"
            udtLayout.LayoutType = BASE_OPTION
            udtLayout.FWidth = 45
            udtLayout.FLength = 36
            udtLayout.StyleCount = 2
            ReDim udtLayout.StylesList(100)
            ReDim udtLayout.ModuleList(100)
            ReDim udtLayout.SizesList(100)
            For i As Integer = 0 To 1
                udtLayout.StylesList(i) = "MTF100"
                udtLayout.ModuleList(i) = PatternTypeNum.Base
                gbPatternList(i, 0) = True
                gbPatternList(i, 1) = True
            Next i
            gbLayAllPatterns = True
            Dim frm = OpenEditor()
            ' Clears whatever the editor left selected, so only the dialog's Select can account
            ' for a selection.
            gActiveCAD.DeSelectAll()
            Dim items As New List(Of String)
            Dim bFrontSelected As Boolean = False
            ' Starts True so that if the handler never runs, the Assert.False below fails instead
            ' of passing by default; bFrontSelected starts False for the same reason.
            Dim bFirstSelected As Boolean = True
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmSizeSelect,
                                              Sub(f)
                                                  Dim s = DirectCast(f, frmSizeSelect)
                                                  For Each o As Object In s.lstSizes.Items
                                                      items.Add(o.ToString)
                                                  Next
                                                  ' Item 1 is the second MTF100 slot, whose pieces
                                                  ' carry the suffix 2. FRONT_2 must be selected and
                                                  ' slot 0's FRONT_1 must not.
                                                  s.lstSizes.SelectedIndex = 1
                                                  s.btnSelect.PerformClick()
                                                  bFrontSelected = SymbolSelected("FRONT_2")
                                                  bFirstSelected = SymbolSelected("FRONT_1")
                                                  s.btnDone.PerformClick()
                                              End Sub)
            frm.btnStyleSelect.PerformClick()
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.Equal({"MTF100", "MTF100"}, items.ToArray)
            Assert.True(bFrontSelected)
            Assert.False(bFirstSelected)
        End Sub

        ' Select by size selects the pieces of the style and size picked, and no others
        <Fact>
        Public Sub SelectBySizeSelectsThatSizesPieces()
            NewLayoutOfSample("LYT Size Pick", GRADED_OPTION, PatternTypeNum.Nests)
            giSizesQty(0, 1) = 2
            giSizesQty(0, 2) = 1
            Dim frm = OpenEditor()
            gActiveCAD.DeSelectAll()
            ' Item 1 is size 10, since the list holds only sizes 8 and 10. Its single copy is
            ' BACK_10_1 and FRONT_10_1, returned in ordinal order.
            Dim selected As String() = PickInSizeSelect(frm.btnSizeSelect, 1)
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.Equal({"BACK_10_1", "FRONT_10_1"}, selected)
        End Sub

        ' Select by client selects the pieces of the client picked, and no others
        <Fact>
        Public Sub SelectByClientSelectsThatClientsPieces()
            NewLayoutOfSample("LYT Client Pick", CLIENT_OPTION, PatternTypeNum.MTf)
            ' Two client slots of LYT100 share the same client file. Their pieces are numbered by
            ' slot, so item 1 picks the ones ending in 2.
            udtLayout.StyleCount = 2
            udtLayout.StylesList(1) = "LYT100"
            udtLayout.ModuleList(1) = PatternTypeNum.MTf
            gbPatternList(1, 0) = True
            gbPatternList(1, 1) = True
            gsClientList(0, 0) = "LYT100_Jane Doe"
            giClientCount(0, 0) = 1
            gsClientList(1, 0) = "LYT100_Jane Doe"
            giClientCount(1, 1) = 1
            Dim frm = OpenEditor()
            gActiveCAD.DeSelectAll()
            Dim selected As String() = PickInSizeSelect(frm.btnClientSelect, 1)
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.Equal({"BACK_LYT100_Jane Doe2", "FRONT_LYT100_Jane Doe2"}, selected)
        End Sub

        ''' <summary>Opens frmSizeSelect with the editor's button, picks list item iItem, presses Select
        ''' and returns the names of the selected pieces, sorted.</summary>
        Private Function PickInSizeSelect(ByVal btn As DevExpress.XtraBars.BarButtonItem, ByVal iItem As Integer) As String()
            ' The selection is read inside the handler, after Select and before Done.
            Dim selected As New List(Of String)
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmSizeSelect,
                                              Sub(f)
                                                  Dim s = DirectCast(f, frmSizeSelect)
                                                  s.lstSizes.SelectedIndex = iItem
                                                  s.btnSelect.PerformClick()
                                                  ' FirstSelected and NextSelected write the next
                                                  ' handle into lHandle and return False when none is
                                                  ' left.
                                                  Dim lHandle As Long = -1
                                                  Dim bFound As Boolean = gActiveCAD.FirstSelected(lHandle)
                                                  Do While bFound
                                                      selected.Add(gActiveCAD.GetSymbolName(lHandle))
                                                      bFound = gActiveCAD.NextSelected(lHandle)
                                                  Loop
                                                  s.btnDone.PerformClick()
                                              End Sub)
            btn.PerformClick()
            ' Ordinal sort makes the result independent of the order the CAD reports the selection
            ' in, so facts can compare it with a fixed array.
            selected.Sort(StringComparer.Ordinal)
            Return selected.ToArray
        End Function

        ' A client layout lays the client's altered pieces; select by client lists the client
        <Fact>
        Public Sub ClientEditorLaysClientPieces()
            NewLayoutOfSample("LYT Client", CLIENT_OPTION, PatternTypeNum.MTf)
            gsClientList(0, 0) = "LYT100_Jane Doe"
            giClientCount(0, 0) = 1
            Dim frm = OpenEditor()
            ' Client pieces are named by piece, underscore, client entry name and a trailing 1,
            ' and each is laid once.
            Dim iFront As Integer = gActiveCAD.GetSymbolPlacementCount("FRONT_LYT100_Jane Doe1")
            Dim iBack As Integer = gActiveCAD.GetSymbolPlacementCount("BACK_LYT100_Jane Doe1")
            ' The tree lists the name without the trailing number.
            Dim bNode As Boolean = frm.tvPatterns.Nodes(0).Nodes.Cast(Of TreeNode).Any(Function(n) n.Text = "FRONT_LYT100_Jane Doe")
            ' gsPieceArray row 0, at FRONT's position in udtPatterns.PieceNames, must hold the
            ' placed symbol's name for that piece.
            Dim sPiece As String = gsPieceArray(0, Array.IndexOf(udtPatterns.PieceNames, "FRONT"))
            Dim items As New List(Of String)
            ' Select by Client reuses frmSizeSelect, and its list must hold just the one client
            ' entry.
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmSizeSelect,
                                              Sub(f)
                                                  Dim s = DirectCast(f, frmSizeSelect)
                                                  For Each o As Object In s.lstSizes.Items
                                                      items.Add(o.ToString)
                                                  Next
                                                  s.btnDone.PerformClick()
                                              End Sub)
            frm.btnClientSelect.PerformClick()
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.Equal(1, iFront)
            Assert.Equal(1, iBack)
            Assert.True(bNode)
            Assert.Equal("FRONT_LYT100_Jane Doe1", sPiece)
            Assert.Equal({"LYT100_Jane Doe"}, items.ToArray)
        End Sub

        ' Marry joins the selected pieces into one piece; unmarry parts them again
        <Fact>
        Public Sub MarryThenUnmarryPieces()
            NewLayoutOfSample("LYT Marry", CLIENT_OPTION, PatternTypeNum.MTf)
            gsClientList(0, 0) = "LYT100_Jane Doe"
            giClientCount(0, 0) = 1
            Dim frm = OpenEditor()
            ' Only the front and back are selected before Marry, so they are the pieces it joins.
            gActiveCAD.DeSelectAll()
            SelectSymbol("FRONT_LYT100_Jane Doe1")
            SelectSymbol("BACK_LYT100_Jane Doe1")
            frm.btnMarry.PerformClick()
            ' The joined piece is found by its _Married ending. While it is placed, the front's
            ' own placement count must drop to 0.
            Dim sMarried As String = PlacedSymbolEndingWith("_Married")
            Dim iMarried As Integer = gActiveCAD.GetSymbolPlacementCount(sMarried)
            Dim iFrontMarried As Integer = gActiveCAD.GetSymbolPlacementCount("FRONT_LYT100_Jane Doe1")
            SelectSymbol(sMarried)
            ' Unmarry must remove the married piece and place the front and back once each again.
            frm.btnUnmarry.PerformClick()
            Dim iMarriedLeft As Integer = gActiveCAD.GetSymbolPlacementCount(sMarried)
            Dim iFront As Integer = gActiveCAD.GetSymbolPlacementCount("FRONT_LYT100_Jane Doe1")
            Dim iBack As Integer = gActiveCAD.GetSymbolPlacementCount("BACK_LYT100_Jane Doe1")
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.EndsWith("_Married", sMarried)
            Assert.Equal(1, iMarried)
            Assert.Equal(0, iFrontMarried)
            Assert.Equal(0, iMarriedLeft)
            Assert.Equal(1, iFront)
            Assert.Equal(1, iBack)
        End Sub

        ' Explode a graded nest (Layout menu, Explode Graded Next) sets the nested sizes out
        ' side by side on the fabric, none inside another: with MTF100's base pieces (laid left of
        ' the fabric) and on Folded spreads (their Foldline label below the fabric)
        <Fact>
        Public Sub ExplodeSetsTheNestedSizesApart()
            ' Three spreads: flat 45 wide with base pieces, folded 36 with base pieces and folded
            ' 30 without. The qty arrays give 4, 6 and 5 copies of LYT100's two pieces.
            ExplodeOnFabric("Flat", 45, {0, 2, 0, 1, 0, 1}, True)
            ExplodeOnFabric("Folded", 36, {3, 1, 0, 1, 0, 1}, True)
            ExplodeOnFabric("Folded", 30, {2, 0, 1, 0, 0, 2}, False)
        End Sub

        ''' <summary>Explodes LYT100 nested in the quantities of sizes 6-16 given (with MTF100's
        ''' base pieces if bBase) on a spread sSpread dWidth wide; each piece lies on the fabric
        ''' (x from 0, y from 0 to -dWidth) and none overlaps another.</summary>
        Private Sub ExplodeOnFabric(ByVal sSpread As String, ByVal dWidth As Double, ByVal qty As Integer(), ByVal bBase As Boolean)
            ' Cleared again because one fact calls this three times and the constructor clears
            ' only once.
            MarkerLayoutStart.ClearSetupLists()
            NewLayoutOfSample("LYT Explode", GRADED_OPTION, PatternTypeNum.Nests)
            udtLayout.SpreadType = sSpread
            udtLayout.FWidth = dWidth
            ' qty indexes 0 to 5 are sizes 6 to 16, in the range's order.
            For i As Integer = 0 To 5
                giSizesQty(0, i) = qty(i)
            Next i
            If bBase Then
                udtLayout.StyleCount = 2
                udtLayout.StylesList(1) = "MTF100"
                udtLayout.ModuleList(1) = PatternTypeNum.Base
                gbPatternList(1, 0) = True
                gbPatternList(1, 1) = True
            End If
            Dim frm = OpenEditor()
            ' Explode is reached through the editor's menu strip: item btnExplode in the dropdown
            ' BarSubItem1.
            MenuItem(frm, "BarSubItem1", "btnExplode").PerformClick()
            Dim pieces As List(Of Double()) = PieceExtents()
            frm.Dispose()
            DeleteLayoutRecord()
            ' The expected count is two pieces per copy plus MTF100's two base pieces. For {0, 2,
            ' 0, 1, 0, 1} with base that is 2 * 4 + 2 = 10; for {2, 0, 1, 0, 0, 2} without, it is
            ' 2 * 5 = 10.
            Assert.Equal(2 * qty.Sum() + If(bBase, 2, 0), pieces.Count)
            For Each p In pieces
                ' On the fabric means x0 at or right of 0 and y0 to y1 within 0 down to -dWidth.
                ' The 0.000001 margin absorbs floating-point round-off at the edges.
                Assert.True(p(0) > -0.000001 AndAlso p(1) > -dWidth - 0.000001 AndAlso p(3) < 0.000001, sSpread & " " & dWidth & ": a piece lies off the fabric: " & String.Join(", ", p))
                ' Two boxes count as overlapping only when they overlap strictly on both axes, so
                ' pieces that just touch along an edge pass. IsNot skips a box only by reference,
                ' so two distinct equal boxes still fail.
                For Each q In pieces
                    If q IsNot p Then Assert.False(p(0) < q(2) AndAlso q(0) < p(2) AndAlso p(1) < q(3) AndAlso q(1) < p(3), "pieces overlap: " & String.Join(", ", p) & " and " & String.Join(", ", q))
                Next
            Next
        End Sub

        ' Change Setup (Setup menu) takes a new fabric width, and the status bar shows it
        <Fact>
        Public Sub ChangeSetupWidthShownOnStatusBar()
            NewLayoutOfSample("LYT Change", GRADED_OPTION, PatternTypeNum.Nests)
            ' DisplayWidth and FWidth both start at 45, matching the first caption; one size is
            ' given a quantity so the editor has pieces to lay.
            udtLayout.DisplayWidth = 45
            giSizesQty(0, 1) = 1
            Dim frm = OpenEditor()
            Dim sBefore As String = frm.lblCurrWidth.Caption
            MarkerLayoutStart.AnswerModalSoon(Function() My.Forms.frmChangeSetup,
                                              Sub(f)
                                                  Dim c = DirectCast(f, frmChangeSetup)
                                                  c.txtWidth.Text = "30"
                                                  c.btnOK.PerformClick()
                                              End Sub)
            ' Change lives under the Setup menu. After OK, the new width must reach both
            ' udtLayout.FWidth and the caption, in the user's units.
            MenuItem(frm, "mnuSetup", "btnChange").PerformClick()
            Dim sAfter As String = frm.lblCurrWidth.Caption
            frm.Dispose()
            DeleteLayoutRecord()
            Assert.Equal("Width: 45 " & udtGlobal.sUnits, sBefore)
            Assert.Equal(30.0, udtLayout.FWidth)
            Assert.Equal("Width: 30 " & udtGlobal.sUnits, sAfter)
        End Sub

        ''' <summary>The item sItem in the main menu's sMenu dropdown as the editor shows it.</summary>
        Private Function MenuItem(ByVal ctl As Control, ByVal sMenu As String, ByVal sItem As String) As ToolStripItem
            ' Depth-first search of the control tree for a MenuStrip with a top item keyed sMenu.
            ' The first match returns that item's dropdown entry keyed sItem, which is Nothing
            ' when the key is absent; Nothing also comes back when no strip matches.
            For Each c As Control In ctl.Controls
                Dim m = TryCast(c, MenuStrip)
                If m IsNot Nothing AndAlso m.Items.ContainsKey(sMenu) Then Return DirectCast(m.Items(sMenu), ToolStripMenuItem).DropDownItems(sItem)
                Dim f = MenuItem(c, sMenu, sItem)
                If f IsNot Nothing Then Return f
            Next
            Return Nothing
        End Function

        ''' <summary>The extents (x0, y0, x1, y1) of each laid piece.</summary>
        Private Function PieceExtents() As List(Of Double())
            ' Walks every valid entity and keeps only SYMBOLTEXT kinds whose extents can be read.
            ' Each box is x0, y0, x1, y1, and the callers treat x0 and y0 as the lower bounds.
            Dim extents As New List(Of Double())
            Dim lHandle As Long = -1
            Dim bFound As Boolean = gActiveCAD.FirstValid(lHandle)
            Do While bFound
                Dim x0, y0, x1, y1 As Double
                If gActiveCAD.GetKind(lHandle) = SYMBOLTEXT AndAlso gActiveCAD.GetEntityExtents(lHandle, x0, y0, x1, y1) Then extents.Add({x0, y0, x1, y1})
                bFound = gActiveCAD.NextValid(lHandle)
            Loop
            Return extents
        End Function

        ''' <summary>
        ''' Returns the first placed symbol, in entity order, whose name ends with sEnd, or an empty
        ''' string when none does.
        ''' </summary>
        Private Function PlacedSymbolEndingWith(ByVal sEnd As String) As String
            Dim lHandle As Long = -1
            Dim bFound As Boolean = gActiveCAD.FirstValid(lHandle)
            Do While bFound
                If gActiveCAD.GetKind(lHandle) = SYMBOLTEXT AndAlso gActiveCAD.GetSymbolName(lHandle).EndsWith(sEnd) Then Return gActiveCAD.GetSymbolName(lHandle)
                bFound = gActiveCAD.NextValid(lHandle)
            Loop
            Return ""
        End Function

        ''' <summary>
        ''' Selects every placed symbol of that name, not just the first, and adds to the selection
        ''' without clearing it.
        ''' </summary>
        Private Sub SelectSymbol(ByVal sName As String)
            Dim lHandle As Long = -1
            Dim bFound As Boolean = gActiveCAD.FirstValid(lHandle)
            Do While bFound
                If gActiveCAD.GetKind(lHandle) = SYMBOLTEXT AndAlso gActiveCAD.GetSymbolName(lHandle) = sName Then gActiveCAD.SetSelected(lHandle, True)
                bFound = gActiveCAD.NextValid(lHandle)
            Loop
        End Sub

        ''' <summary>
        ''' Looks only through the current selection, so it tells whether a symbol of that name is
        ''' selected, not whether it is placed.
        ''' </summary>
        Private Function SymbolSelected(ByVal sName As String) As Boolean
            Dim lHandle As Long = -1
            Dim bFound As Boolean = gActiveCAD.FirstSelected(lHandle)
            Do While bFound
                If gActiveCAD.GetKind(lHandle) = SYMBOLTEXT AndAlso gActiveCAD.GetSymbolName(lHandle) = sName Then Return True
                bFound = gActiveCAD.NextSelected(lHandle)
            Loop
            Return False
        End Function

    End Class

End Namespace
