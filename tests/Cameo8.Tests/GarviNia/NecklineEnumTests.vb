Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' BackNecklines and FrontNecklines take the numbers the neckline picks store (GetBackNeckTag, GetFrontNeckTag), so
    ''' LoadCollarsListBox finds the back and front the classic screens start with.
    ''' </summary>
    <Collection("Daywear")>
    Public Class NecklineEnumTests

        ''' <summary>The piece labels ("Pattern: name") in CAD1.</summary>
        Private Shared Function PieceLabels() As List(Of String)
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then lst.Add(CAD1.GetTextString(lHandle))
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        <Fact>
        Public Sub Tops_TheCollarTabListsCollarsForTheJewelBackAndAPickedCollarDrafts()
            DaywearStart.OpenForm("frmBlouses")
            Dim frm = My.MyProject.Forms.frmBlouses
            Try
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                Assert.Equal("Jewel", udtStyleText.BNeckline)
                Assert.Equal(1, udtStyle.BNeckline)
                ' A closed back with the Jewel front: the full list of 013's LoadCollarsListBoxByNeckline (it was empty).
                Assert.True(frm.lstCollarStyles.Enabled)
                Assert.True(frm.lstCollarStyles.FindStringExact("Shirt") >= 0, frm.lstCollarStyles.ItemCount & " collars listed")
                CAD1.ClearDrawing()
                frm.lstCollarStyles.SelectedIndex = frm.lstCollarStyles.FindStringExact("Shirt")
                frm.lstCollarStyles.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                    New Type() {GetType(EventArgs)}, Nothing).Invoke(frm.lstCollarStyles, New Object() {EventArgs.Empty})
                Application.DoEvents()
                Assert.Equal("Shirt", udtStyleText.CollarStyle)
                Assert.True(udtStyle.CollarStyle > 0)
                Assert.True(PieceLabels().Any(Function(s) s.Contains("Collar")), String.Join(", ", PieceLabels()))
            Finally
                frm.tabAll.SelectedTabPage = frm.tabStyle
                Application.DoEvents()
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
