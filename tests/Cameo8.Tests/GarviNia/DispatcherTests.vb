Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The classic screens' dispatchers 013 links (005's DrawBlouse ... DrawSkirt, 004's DrawSleeve and DrawCollar), drafted through 013's screens.</summary>
    <Collection("Daywear")>
    Public Class DispatcherTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Friend Shared Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The piece labels (DrawStyleText's "Pattern: name", text entities of kind 7) in CAD1, each with its layer.</summary>
        Friend Shared Function PieceLabels() As List(Of String)
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then
                    lst.Add(CAD1.GetTextString(lHandle) & " on layer " & CAD1.GetLayer(lHandle))
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>Picks a style in the screen's style list (its Click handler drafts it).</summary>
        Friend Shared Sub PickStyle(frm As Form, sStyle As String)
            Dim lst As Object = frm.Controls.Find("lstMainStyles", True)(0)
            Dim i As Integer = lst.FindStringExact(sStyle)
            Assert.True(i >= 0, frm.Name & " lists no " & sStyle)
            lst.SelectedIndex = i
            ClickOn(CType(lst, Control))
        End Sub

        <Fact>
        Public Sub FrontsThatDraftTheirBack_EachPieceIsDraftedOnce()
            Dim styles As New Dictionary(Of String, String()) From {
                {"frmBlouses", {"Casual Shirt", "Caftan", "Tie Top", "Raglan", "Peasant"}},
                {"frmDresses", {"Raglan", "Sundress", "Jumper", "Tie Top"}},
                {"frmJackets", {"Shrug", "Classic Vest"}},
                {"frmJumpsuits", {"Overalls", "Coveralls", "Bib Top"}},
                {"frmSkirts", {"Chevron", "Sarong", "Paper Bag", "Flounced"}},
                {"frmPants", {"No Sideseam"}}}
            For Each kv In styles
                DaywearStart.OpenForm(kv.Key)
                Dim frm = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = kv.Key)
                For Each sStyle In kv.Value
                    PickStyle(frm, sStyle)
                    Dim lst = PieceLabels()
                    Assert.Contains(lst, Function(s) s.Contains("Back"))
                    Assert.True(lst.Distinct().Count() = lst.Count, kv.Key & " " & sStyle & ": " & String.Join(", ", lst))
                Next
                Assert.True(DaywearStart.Messages.Count = 0, kv.Key & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        ''' <summary>013's own coverall draws its top with its legs, as long as the Classic jumpsuit.</summary>
        <Fact>
        Public Sub Jumpsuits_CoverallsHaveTheirLegs()
            DaywearStart.OpenForm("frmJumpsuits")
            Dim frm = My.MyProject.Forms.frmJumpsuits
            Dim height = Function() As Double
                             Dim lst = DaywearStart.Entities(CAD1).Where(Function(e) e.Layer = LAYER_UFRONT).ToList()
                             Return lst.Max(Function(e) e.YUR) - lst.Min(Function(e) e.YLL)
                         End Function
            PickStyle(frm, "Classic")
            Dim dClassic As Double = height()
            ' the coverall top and its legs (it drew the top alone, open at the hip)
            PickStyle(frm, "Coveralls")
            Assert.True(height() > 0.9 * dClassic, "Coveralls front " & height() & " long, Classic " & dClassic)
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub Jumpsuits_ListOnlyTheStylesThisLibraryDrafts()
            ' 013 has no leotard (no leg cut buttons, no leotard drafting); its list had the children's Leotard, drafted open
            DaywearStart.OpenForm("frmJumpsuits")
            Dim lst As Object = My.MyProject.Forms.frmJumpsuits.Controls.Find("lstMainStyles", True)(0)
            Assert.Equal(-1, CInt(lst.FindStringExact("Leotard")))
        End Sub

        <Fact>
        Public Sub HalterBlouseAndDress_DraftTheirBackOnce()
            ' 013's HalterSheathFront and DressHalterFront draft the back themselves (004's do not).
            For Each sForm In {"frmBlouses", "frmDresses"}
                DaywearStart.OpenForm(sForm)
                Dim frm = My.MyProject.Forms.frmMain.MdiChildren.First(Function(f) f.Name = sForm)
                PickStyle(frm, "Halter")
                Dim lst = PieceLabels()
                Assert.True(lst.Where(Function(s) s.StartsWith("Pattern: Back on")).Count() = 1, sForm & ": " & String.Join(", ", lst))
                Assert.True(lst.Distinct().Count() = lst.Count, sForm & ": " & String.Join(", ", lst))
                Assert.True(DaywearStart.Messages.Count = 0, sForm & ": " & String.Join(" || ", DaywearStart.Messages))
            Next
        End Sub

        <Fact>
        Public Sub SheathSleeveAndCollar_AreDrafted()
            DaywearStart.OpenForm("frmSheaths")
            PickStyle(My.MyProject.Forms.frmSheaths, "Classic")
            ' The sleeve tab (component 3): the sheath, then 004's DrawSleeve for the picked sleeve.
            giComponentFlag = 3
            udtStyleText.SleeveStyle = "Set In"
            GetSleeveTag()
            Assert.Equal(2, udtStyle.SleeveStyle)
            UpdateStyle()
            Application.DoEvents()
            Assert.Contains(PieceLabels(), Function(s) s.Contains("Sleeve"))
            ' The collar tab (component 2): 004's DrawCollar for the picked collar.
            giComponentFlag = 2
            udtStyleText.CollarStyle = "Peter Pan"
            GetCollarTag()
            UpdateStyle()
            Application.DoEvents()
            Assert.Contains(PieceLabels(), Function(s) s.Contains("Collar"))
            giComponentFlag = 1
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
