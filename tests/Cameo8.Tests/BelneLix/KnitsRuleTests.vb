' Checks the lookups and fallbacks the job tests lean on. These are the mapping between
' garment-type numbers and names under the Knits module, how GetMainStyleTag treats an unknown
' style, and what the accessory and skirt dispatchers draw for unknown styles. They also cover how
' the Tops style options lock or reset the back and panel buttons, and which setting fills the
' details table's Belt Width row. These tests share global state and the KnitsLibrary collection
' with the job tests.
Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>Rules the jobs rest on: garment-type names, style tags, the dispatchers' fallbacks.</summary>
    <Collection("KnitsLibrary")>
    Public Class KnitsRuleTests

        <Theory>
        <InlineData(1, "FitGarments")>
        <InlineData(2, "Tops")>
        <InlineData(3, "Dresses")>
        <InlineData(8, "Skirts")>
        <InlineData(9, "Accessories")>
        Public Sub GarmentTypeName_KnitsModuleNamesItsTopsTops(iType As Integer, sName As String)
            KnitsStart.Start()
            ' Start leaves CameoModule at 8, and the name mapping is checked under that module.
            Assert.Equal(8, udtGlobal.CameoModule)
            Assert.Equal(sName, GetGarmentTypeName(iType))
            ' The name for type 1 has no space, but the reverse lookup takes "Fit Garments", so
            ' the text is adjusted before the round trip.
            Assert.Equal(iType, GetGarmentTypeFromName(sName.Replace("FitGarments", "Fit Garments")))
        End Sub

        <Fact>
        Public Sub StyleTag_UnknownStyleKeepsTheCallersTag()
            KnitsStart.Start()
            udtStyle.sGarmentType = "Skirts"
            Dim iTag As Integer = 77
            ' An unknown name leaves the ByRef tag exactly as the caller set it, so callers must
            ' seed the tag; Puzzle under Skirts gives 3.
            GetMainStyleTag("No Such Style", iTag)
            Assert.Equal(77, iTag)
            GetMainStyleTag("Puzzle", iTag)
            Assert.Equal(3, iTag)
        End Sub

        <Fact>
        Public Sub Dispatchers_UnknownAccessoryDraftsNothingAndUnknownSkirtTheBasicSkirt()
            KnitsStart.OpenGarment(9)
            udtStyleText.UStyle = "No Such Accessory"
            ' An unknown accessory draws nothing at all.
            DrawAccessories()
            Assert.Equal(0, KnitsStart.EntityCount(gActiveCAD))
            KnitsStart.OpenGarment(8)
            udtStyleText.LStyle = "Classic"
            DrawSkirt()
            Dim iClassic As Integer = KnitsStart.EntityCount(gActiveCAD)
            udtStyleText.LStyle = "No Such Skirt"
            ' An unknown skirt falls back to the Classic skirt. No clear comes between the two
            ' drafts, so the equal count also shows that each draft replaces the previous drawing
            ' rather than adding to it.
            DrawSkirt()
            Assert.True(iClassic > 0)
            Assert.Equal(iClassic, KnitsStart.EntityCount(gActiveCAD))
        End Sub

        <Fact>
        Public Sub StyleOptions_YogaTopLocksTheStraightBackAndClassicOffersEveryPanel()
            KnitsStart.OpenGarment(2)
            ' Boxes gathers the error boxes raised, and clearing it means the final check sees
            ' only those raised by this test.
            KnitsStart.Boxes.Clear()
            ' A Shaped back is set first so the test can show Yoga Top forcing it back to
            ' Straight.
            udtStyle.CbBackStyle = 2
            udtStyleText.CbBackStyle = "Shaped"
            udtStyleText.UStyle = "Yoga Top"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetStyleOptions("Style")
            Assert.False(CbStyleBtns(1).Enabled)
            Assert.False(CbStyleBtns(2).Enabled)
            Assert.Equal("Straight", udtStyleText.CbBackStyle)
            Assert.True(CbStyleBtns(1).Checked)
            Assert.False(PanelStyleBtns(1).Enabled)
            ' Switching back to Classic must re-enable the back and panel buttons and reset the
            ' panel choice to None.
            udtStyleText.UStyle = "Classic"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            SetStyleOptions("Style")
            Assert.True(CbStyleBtns(2).Enabled)
            Assert.True(PanelStyleBtns(0).Enabled And PanelStyleBtns(1).Enabled And PanelStyleBtns(2).Enabled)
            Assert.Equal("None", udtStyleText.PanelStyle)
            Assert.True(PanelStyleBtns(0).Checked)
            Assert.Empty(KnitsStart.Boxes)
        End Sub

        ''' <summary>A belted Peplum's details table gives the belt width the belt is drafted to (2), not the kick pleat height (7).</summary>
        <Fact>
        Public Sub DetailsTable_ABeltedPeplumsBeltWidthRowShowsTheBeltWidth()
            KnitsStart.Start()
            ' The globals this test changes are saved here so the Finally block can restore them
            ' for the rest of the collection.
            Dim oldDoc = doc
            Dim oldStyle = udtStyle
            Dim oldText = udtStyleText
            Dim oldSetting = udtSetting
            Try
                Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
                    ' Pointing doc at a document server's document makes DetailsTable write there,
                    ' so the table can be read back.
                    doc = server.Document
                    udtStyleText.UStyle = "Peplum"
                    udtStyle.BeltedFront = True
                    udtSetting.BeltWidth = 2
                    udtSetting.KickPleatHeight = 7
                    DetailsTable()
                    ' The table read is the last one in the document, which is where DetailsTable
                    ' adds its table.
                    Dim t = server.Document.Tables(server.Document.Tables.Count - 1)
                    Dim sWidth As String = Nothing
                    For i As Integer = 0 To t.Rows.Count - 1
                        If server.Document.GetText(t.Rows(i).Cells(0).Range).Trim() = "Belt Width:" Then sWidth = server.Document.GetText(t.Rows(i).Cells(1).Range).Trim()
                    Next
                    ' The expected width is 2 converted by udtGlobal.dUnits and rounded with
                    ' RoundNum, matching how the row is written; a value built from the kick pleat
                    ' height of 7 would fail this check.
                    Assert.Equal(RoundNum(2 * udtGlobal.dUnits).ToString, sWidth)
                End Using
            Finally
                udtStyle = oldStyle
                udtStyleText = oldText
                udtSetting = oldSetting
                doc = oldDoc
            End Try
        End Sub

    End Class

End Namespace
