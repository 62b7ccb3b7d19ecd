Imports Xunit

Namespace Global.BelneLix.Tests

    ''' <summary>The garment screens as the welcome screen opens them, and the lists and picks on them.</summary>
    <Collection("p007")>
    Public Class KnitsScreenTests

        <Theory>
        <InlineData(2, "Hoodie")>
        <InlineData(3, "Peplum")>
        <InlineData(8, "Cabana")>
        Public Sub StyleOptions_TopsDressesAndSkirtsOpenAndDraftWithNoErrorBox(iType As Integer, sStyle As String)
            KnitsStart.Start()
            KnitsStart.Boxes.Clear()
            KnitsStart.OpenGarment(iType)
            Assert.Empty(KnitsStart.Boxes)
            Assert.True(KnitsStart.EntityCount(gActiveCAD) > 0)
            ' Another style picked in the list, as its click sets the style and redraws.
            If iType = 8 Then
                udtStyleText.LStyle = sStyle
                GetMainStyleTag(udtStyleText.LStyle, udtStyle.LStyle)
            Else
                udtStyleText.UStyle = sStyle
                GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            End If
            SetStyleOptions("Style")
            Application.DoEvents()
            Assert.Empty(KnitsStart.Boxes)
            Assert.True(KnitsStart.EntityCount(gActiveCAD) > 0)
        End Sub

        <Fact>
        Public Sub StyleOptions_FrontNecklineListFillsOnTheTopsScreen()
            KnitsStart.OpenGarment(2)
            Assert.Same(My.MyProject.Forms.frmBlouses.lstFNeckStyles, lstFNeckStyles)
            Assert.True(lstFNeckStyles.ItemCount > 0)
        End Sub

        <Fact>
        Public Sub Accessories_ListShowsThePursesAndAPickDraftsIt()
            KnitsStart.OpenGarment(9)
            Dim frm = My.MyProject.Forms.frmAccessories
            Assert.Equal("Tiered Scallops Purse", frm.lstMainStyles.Items(0).ToString())
            Assert.Equal(6, frm.lstMainStyles.ItemCount)
            ' A click on the list's first style, as lstMainStyles' Click handler takes it.
            frm.lstMainStyles.SelectedIndex = 0
            GetType(frmAccessories).GetMethod("lstMainStyles_SelectedIndexChanged", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {frm.lstMainStyles, EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Tiered Scallops Purse", udtStyleText.UStyle)
            Assert.Equal(1, udtStyle.UStyle)
            Assert.True(KnitsStart.EntityCount(frm.CAD1) > 0)
        End Sub

        <Fact>
        Public Sub Drafting_CaftanTopDraftsItsPiecesWithTheirText()
            KnitsStart.OpenGarment(2)
            udtStyleText.UStyle = "Caftan"
            GetMainStyleTag(udtStyleText.UStyle, udtStyle.UStyle)
            gActiveCAD.ClearDrawing()
            DrawBlouse()
            Dim lHandle As Long
            Dim sTexts As New List(Of String)
            Dim bOK As Boolean = gActiveCAD.First(lHandle)
            While bOK
                If gActiveCAD.GetKind(lHandle) = 7 Then sTexts.Add(gActiveCAD.GetTextString(lHandle))
                bOK = gActiveCAD.Next(lHandle)
            End While
            Assert.True(KnitsStart.EntityCount(gActiveCAD) > sTexts.Count)
            Assert.Contains("Pattern: Front", sTexts)
            Assert.Contains("Pattern: Back", sTexts)
            Assert.Contains("Place On Fold", sTexts)
        End Sub

    End Class

End Namespace
