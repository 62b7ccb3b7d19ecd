Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The historic designer (frmHistoric) as a user reaches it from the collections screen: each style of
    ''' its lists drafts its pieces, and none stops on the engine's own message box.
    ''' </summary>
    <Collection("Daywear")>
    Public Class CatalogTests

        ''' <summary>
        ''' The texts of the engine's message boxes (MessageBox.Show, which DaywearStart's watch does not
        ''' answer) put up since the watch began; a timer on the UI thread closes each, so none stops a test.
        ''' </summary>
        Private Shared ReadOnly Boxes As New List(Of String)
        Private Shared WithEvents tmrBox As Timer

        Private Shared Sub WatchBoxes()
            Boxes.Clear()
            If tmrBox Is Nothing Then
                tmrBox = New Timer With {.Interval = 200}
                tmrBox.Start()
            End If
        End Sub

        Private Shared Sub tmrBox_Tick(sender As Object, e As EventArgs) Handles tmrBox.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f.Visible AndAlso f.GetType().Name = "MessageBoxForm" Then
                    ' Mono's MessageBoxForm keeps its text in the field msgbox_text.
                    Dim fiText = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    Boxes.Add(If(fiText Is Nothing, f.Text, CStr(fiText.GetValue(f))))
                    f.Close()
                End If
            Next
        End Sub

        ''' <summary>Opens a historic collection as its picture on the collections page does, and picks a style in its list.</summary>
        Private Shared Sub PickHistoricStyle(sCollection As String, sStyle As String)
            If gsFormFlag <> "frmHistoric" OrElse udtStyle.CollectionName <> sCollection Then
                DaywearStart.OpenForm("frmCollections")
                My.MyProject.Forms.frmCollections.GetStyleName(sCollection, 14)
                Application.DoEvents()
            End If
            Assert.Equal("frmHistoric", gsFormFlag)
            Dim lst = CType(lstMainStyles, ListBox)
            lst.SelectedIndex = lst.FindStringExact(sStyle)
            Assert.True(lst.SelectedIndex >= 0, sStyle)
            DaywearStart.Messages.Clear()
            WatchBoxes()
            lst.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(lst, New Object() {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal(sStyle, udtStyleText.UStyle)
        End Sub

        <Fact>
        Public Sub HistoricDesigner_ItsStyleListIsOnScreenAndHomeOnItsToolbarReturns()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB02", 14)
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmHistoric
            Dim lst = CType(lstMainStyles, Control)
            Assert.Same(frm, lst.FindForm())
            Assert.True(lst.Visible AndAlso lst.Width > 0 AndAlso lst.Height > 0, lst.Bounds.ToString())
            frm.tbHome.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmWelcome", gsFormFlag)
            Assert.True(My.MyProject.Forms.frmWelcome.Visible)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Theory>
        <InlineData("PMB02", "Cloak")>
        <InlineData("PMB02", "Surcote 3")>
        <InlineData("PMB02", "Surcote 4")>
        <InlineData("PMB03", "Bliaut Corset")>
        Public Sub HistoricStyles_EachStyleOfItsListIsDrafted(sCollection As String, sStyle As String)
            PickHistoricStyle(sCollection, sStyle)
            Assert.True(DaywearStart.EntityCount(CAD1) > 0, sStyle)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' The 16th century gowns draft their side piece on its own layer and align it onto the back
        ''' (GetLayer for the historic garment type), so no empty layer is aligned.
        ''' </summary>
        <Theory>
        <InlineData("16th Mid Gown")>
        <InlineData("16th Late Gown")>
        Public Sub HistoricGowns_TheSidePieceIsAlignedWithNoBox(sStyle As String)
            PickHistoricStyle("PMB02", sStyle)
            Assert.True(Boxes.Count = 0, String.Join(" || ", Boxes))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            Dim lstLayers = DaywearStart.Entities(CAD1).Select(Function(x) x.Layer).Distinct().ToList()
            Assert.Contains(CLng(104), lstLayers)
            Assert.DoesNotContain(CLng(0), lstLayers)
        End Sub

        ''' <summary>
        ''' The 11th Gown's cut-on sleeves (sleeve seam 7, as the style starts): the fifth dolman sleeve is
        ''' drawn on the back as on the front, so both pieces close. The list's "Sleeve n" texts set no
        ''' number (GetSleeveTag), so the style is drafted with that number set.
        ''' </summary>
        <Fact>
        Public Sub HistoricGowns_The11thGownBackTakesTheFifthCutOnSleeve()
            PickHistoricStyle("PMB01", "11th Gown")
            Assert.Equal(7, udtStyle.SleeveSeam)
            udtStyle.DolmanSleeveStyle = 5
            DrawPMB01()
            AssertClosedPieces(CAD1, "11th Gown, dolman sleeve 5", LAYER_UFRONT, LAYER_UBACK)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The summary a picked style writes lists the style's settings (its chest ease, its train) in its Settings table.</summary>
        <Fact>
        Public Sub HistoricSummary_ItsSettingsTableListsTheStylesSettings()
            My.MyProject.Forms.frmHistoric.rtfSummary.Text = String.Empty
            PickHistoricStyle("PMB01", "15th Kirtle")
            Dim sSummary As String = My.MyProject.Forms.frmHistoric.rtfSummary.Text
            Assert.Contains("Chest Ease:", sSummary)
            Assert.Contains("Train Length:", sSummary)
        End Sub

        ''' <summary>The 19th Mid Gown 1 shows the skirt length it sets in the skirt length box.</summary>
        <Fact>
        Public Sub HistoricGowns_The19thMidGown1ShowsItsSkirtLength()
            PickHistoricStyle("PMB02", "19th Mid Gown 1")
            Assert.Equal(CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString, My.MyProject.Forms.frmHistoric.cmbSkirtLength.Text)
        End Sub

        ''' <summary>The Wheel Farthingale shows its width in the accessory width box and leaves the waist ease box to the waist ease.</summary>
        <Fact>
        Public Sub HistoricAccessories_TheWheelFarthingaleShowsItsWidth()
            PickHistoricStyle("PMB03", "Wheel Farthingale")
            Dim frm = My.MyProject.Forms.frmHistoric
            Assert.Equal(CInt(udtAccess.Width * udtGlobal.dUnits).ToString, frm.cmbMiscWidth.Text)
            Assert.Equal(udtSetting.WaistEase * udtGlobal.dUnits, CDbl(frm.cmbWaistEase.Text))
        End Sub

        ''' <summary>
        ''' The pocket peplum drafts a front (layer 100), a back (104) and a pocket facing (102): each piece is
        ''' labelled with its own name, so no two pieces share one.
        ''' </summary>
        <Fact>
        Public Sub PocketPeplum_EachPieceIsLabelledWithItsOwnName()
            PickHistoricStyle("PMB03", "Wheel Farthingale")
            Dim udtSaved = udtAccess
            Try
                udtAccess.Circum = 70
                udtAccess.Length = 10
                CAD1.ClearDrawing()
                PocketPeplum()
                Dim labels As New List(Of String)
                Dim lHandle As Long
                Dim bOK As Boolean = CAD1.FirstValid(lHandle)
                While bOK
                    If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then
                        labels.Add(CAD1.GetTextString(lHandle) & "@" & CAD1.GetLayer(lHandle))
                    End If
                    bOK = CAD1.NextValid(lHandle)
                End While
                Dim sWhat = String.Join(", ", labels)
                Assert.Contains("Pattern: Pocket Peplum - Front@100", labels)
                Assert.Contains("Pattern: Pocket Peplum - Back@104", labels)
                Assert.True(labels.Count = 3 AndAlso labels.Select(Function(s) s.Split("@"c)(0)).Distinct().Count() = 3, sWhat)
            Finally
                udtAccess = udtSaved
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
