' These tests drive the sheath, dress and historic screens through their own lists and option
' buttons, then walk the entities left in CAD1 to check what was drafted. ClickOn raises a
' control's protected OnClick and pumps messages, so the screen's click handler has finished
' before the asserts run. PieceLabels reads the piece labels with their layers, which lets a test
' compare exact strings and catch a piece drafted twice. Tests that change a dart option first
' save the current udtStyle value and click it back in Finally, so later tests in the "Daywear"
' collection start from the same draft. Every test ends by requiring DaywearStart.Messages to be
' empty.
Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The sheath designer (frmSheaths) drafting through its own lists and option clicks; the dress designer's skirt tab.</summary>
    <Collection("Daywear")>
    Public Class SheathDesignerTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Private Shared Sub ClickOn(c As Control)
            ' OnClick is protected, so it is found by reflection with Instance and NonPublic and
            ' the exact (EventArgs) signature. The tests set SelectedIndex first and then call
            ' this, so the screen's click handler acts on the pick.
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            ' Lets messages posted by the handler run before the caller reads udtStyle or CAD1.
            Application.DoEvents()
        End Sub

        ''' <summary>The piece labels (DrawStyleText's "Pattern: name", text entities of kind 7) in CAD1, each with its layer.</summary>
        Private Shared Function PieceLabels() As List(Of String)
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                ' Only text entities of kind 7 whose text starts with the label prefix count, so
                ' other text in the drawing is ignored.
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then
                    ' The layer is appended, as in "Pattern: Front on layer 100", so a label on
                    ' the wrong layer fails an exact Contains.
                    lst.Add(CAD1.GetTextString(lHandle) & " on layer " & CAD1.GetLayer(lHandle))
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        <Fact>
        Public Sub SheathStyles_EachPieceIsDraftedOnce()
            DaywearStart.OpenForm("frmSheaths")
            Dim frm = My.MyProject.Forms.frmSheaths
            ' Styles whose front routine drafts its own back as well.
            For Each sStyle In {"Halter", "Sundress", "Raglan", "Off Shoulder", "One Shoulder", "Kimono Robe", "Peasant", "Caftan",
                                "Tie Top", "Jumper", "Belted", "Slant Seam", "Classic"}
                ' The UStyle assert below confirms that the style was found and that the click
                ' picked it.
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact(sStyle)
                ClickOn(frm.lstMainStyles)
                Assert.Equal(sStyle, udtStyleText.UStyle)
                Dim lst = PieceLabels()
                Assert.Contains(lst, Function(s) s.StartsWith("Pattern: Front "))
                Assert.Contains(lst, Function(s) s.Contains("Back "))
                ' Equal distinct and total counts mean no label appears twice. For example, the
                ' labels Front, Back, Back give 2 distinct out of 3, which is a front routine
                ' drafting its back a second time. The message lists the labels.
                Assert.True(lst.Distinct().Count() = lst.Count, sStyle & ": " & String.Join(", ", lst))
            Next
            ' The Panel Styleline front (with its side panel and back) on the Classic sheath.
            ClickOn(frm.optFDarts10)
            ' Dart style 10 must take effect on the Classic sheath left selected by the loop; its
            ' draft then needs a Side Panel label, still with no duplicates.
            Assert.Equal(10, udtStyle.FDarts)
            Dim lstPanel = PieceLabels()
            Assert.Contains(lstPanel, Function(s) s.StartsWith("Pattern: Side Panel "))
            Assert.True(lstPanel.Distinct().Count() = lstPanel.Count, String.Join(", ", lstPanel))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub


        <Fact>
        Public Sub SheathNecklines_APickedNecklineIsDrafted()
            ' The screen is reached through the welcome screen's btnToddlers, and frmSheaths is
            ' read only after that click.
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnToddlers.PerformClick()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmSheaths
            frm.lstFNeckStyles.SelectedIndex = frm.lstFNeckStyles.FindStringExact("Scoop")
            ClickOn(frm.lstFNeckStyles)
            Assert.Equal("Scoop", udtStyleText.FNeckline)
            ' Checks that the picked front neckline was drafted on the front's layer, not only
            ' recorded in udtStyleText.
            Assert.Contains("Pattern: Front on layer 100", PieceLabels())
            frm.lstBNeckStyles.SelectedIndex = frm.lstBNeckStyles.FindStringExact("Square")
            ClickOn(frm.lstBNeckStyles)
            Assert.Equal("Square", udtStyleText.BNeckline)
            Assert.Contains("Pattern: Back on layer 104", PieceLabels())
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub DressSkirtTab_ListsTheSkirtsAndDraftsThePickedOne()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            ' The skirt list starts empty; it is filled only when the skirt tab is selected, which
            ' also sets giComponentFlag to 5.
            Assert.Equal(0, frm.lstSkirtStyles.Items.Count)
            frm.tabAll.SelectedTabPage = frm.tabSkirt
            Application.DoEvents()
            Assert.Equal(5, giComponentFlag)
            Assert.Contains("Gathered", frm.lstSkirtStyles.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
            frm.lstSkirtStyles.SelectedIndex = frm.lstSkirtStyles.FindStringExact("Gathered")
            ClickOn(frm.lstSkirtStyles)
            Assert.Equal("Gathered", udtStyleText.LStyle)
            ' 4 is the number stored for the Gathered skirt.
            Assert.Equal(4, udtStyle.LStyle)
            Assert.True(DaywearStart.EntityCount(CAD1) > 0)
            ' Back on the style tab the bodice is drafted again.
            frm.tabAll.SelectedTabPage = frm.tabStyle
            Application.DoEvents()
            ' Returning to the style tab sets giComponentFlag back to 1 and redrafts the bodice,
            ' so the front label is present again.
            Assert.Equal(1, giComponentFlag)
            Assert.Contains("Pattern: Front on layer 100", PieceLabels())
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub HistoricDrawers_EachPieceIsDraftedOnce()
            DaywearStart.OpenForm("frmCollections")
            ' Asking the collections screen for this style opens the historic screen, as
            ' gsFormFlag shows.
            My.MyProject.Forms.frmCollections.GetStyleName("PMB03", 14)
            Application.DoEvents()
            Assert.Equal("frmHistoric", gsFormFlag)
            ' The unqualified lstMainStyles is cast to ListBox so that FindStringExact and ClickOn
            ' can be used on it.
            Dim lst = CType(lstMainStyles, ListBox)
            lst.SelectedIndex = lst.FindStringExact("Drawers")
            ClickOn(lst)
            Assert.Equal("Drawers", udtStyleText.UStyle)
            ' DrawersFront drafts the back as well.
            Dim lstLabels = PieceLabels()
            Assert.Contains(lstLabels, Function(s) s.Contains("Back"))
            Assert.True(lstLabels.Distinct().Count() = lstLabels.Count, String.Join(", ", lstLabels))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>The Halter's armscye princess front with no front torso darts drafts every line and curve at finite points.</summary>
        <Fact>
        Public Sub HalterArmscyePrincessWithNoTorsoDarts_DraftsAtFinitePoints()
            DaywearStart.OpenForm("frmSheaths")
            Dim frm = My.MyProject.Forms.frmSheaths
            DispatcherTests.PickStyle(frm, "Halter")
            ' The current dart and torso-dart options are saved so that Finally can restore them.
            Dim iFDarts As Integer = udtStyle.FDarts, iTorso As Integer = udtStyle.NumFTorsoDarts
            Try
                ClickOn(frm.optFDarts9)
                ClickOn(frm.optFTorsoDarts0)
                Assert.Equal(9, udtStyle.FDarts)
                Assert.Equal(0, udtStyle.NumFTorsoDarts)
                Dim lst = DaywearStart.Entities(CAD1).Where(Function(x) x.Layer = LAYER_UFRONT).ToList()
                Assert.True(lst.Count > 0)
                ' Any NaN or infinite corner of a front entity's extents fails the test.
                Assert.DoesNotContain(lst, Function(x) {x.XLL, x.YLL, x.XUR, x.YUR}.Any(Function(d) Double.IsNaN(d) OrElse Double.IsInfinity(d)))
                Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            Finally
                ' Controls.Find searches nested containers for the button named from the saved
                ' number, for example iTorso = 2 gives "optFTorsoDarts2"; (0) takes the first
                ' match.
                ClickOn(frm.Controls.Find("optFTorsoDarts" & iTorso, True)(0))
                ClickOn(frm.Controls.Find("optFDarts" & iFDarts, True)(0))
            End Try
        End Sub

        ''' <summary>
        ''' The intersecting gathered front (dart style 18) runs its side seam from the side dart down the side, not
        ''' across the front to the centre front waist (0, 0).
        ''' </summary>
        <Fact>
        Public Sub IntersectingGatheredFront_ItsSideSeamStaysAtTheSide()
            DaywearStart.OpenForm("frmSheaths")
            Dim frm = My.MyProject.Forms.frmSheaths
            Dim iFDarts As Integer = udtStyle.FDarts
            Try
                ClickOn(frm.optFDarts18)
                Assert.Equal(18, udtStyle.FDarts)
                Dim lHandle As Long
                Dim bOK As Boolean = CAD1.FirstValid(lHandle)
                While bOK
                    Dim x0, y0, x1, y1 As Double
                    CAD1.GetPoint(lHandle, 0, x0, y0)
                    CAD1.GetPoint(lHandle, 1, x1, y1)
                    ' Fails only for a kind-1 line on the front layer that reaches left of x = -1
                    ' and has an end within 0.01 (|x|+|y|) of (0, 0). For example, (-5.20, 3.10) -
                    ' (0.00, 0.00) fails, while (0.00, 0.00) - (0.00, -8.00) passes because its
                    ' smallest x is 0.
                    Assert.False(CAD1.GetLayer(lHandle) = LAYER_UFRONT AndAlso CAD1.GetKind(lHandle) = 1 AndAlso Math.Min(x0, x1) < -1 AndAlso
                        Math.Min(Math.Abs(x0) + Math.Abs(y0), Math.Abs(x1) + Math.Abs(y1)) < 0.01, String.Format("a front line runs ({0:F2}, {1:F2}) - ({2:F2}, {3:F2})", x0, y0, x1, y1))
                    bOK = CAD1.NextValid(lHandle)
                End While
                Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
            Finally
                ' Restores the dart style the test started with.
                ClickOn(frm.Controls.Find("optFDarts" & iFDarts, True)(0))
            End Try
        End Sub

    End Class

End Namespace
