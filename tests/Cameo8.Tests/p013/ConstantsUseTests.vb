Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' Pieces drafted through the classic screens land on the layers GetLayer, AddSeams and the print's
    ''' GetPatternCount (layers 0 to 200) take for them: the front on 100, the back on 104, the midriff
    ''' pieces on 144 and 145 (the layer and piece constants of modVELROVEXConstants).
    ''' </summary>
    <Collection("p013")>
    Public Class ConstantsUseTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Private Shared Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>Picks a style in the open screen's style list and returns its piece labels ("Pattern: name@layer") and the layers in CAD1.</summary>
        Private Shared Function DraftStyle(sStyle As String) As (Labels As List(Of String), Layers As SortedSet(Of Long))
            lstMainStyles.SelectedIndex = lstMainStyles.FindStringExact(sStyle)
            ClickOn(lstMainStyles)
            Assert.Equal(sStyle, udtStyleText.UStyle)
            Dim labels As New List(Of String)
            Dim layers As New SortedSet(Of Long)
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                layers.Add(CAD1.GetLayer(lHandle))
                If CAD1.GetKind(lHandle) = 7 AndAlso CAD1.GetTextString(lHandle).StartsWith("Pattern: ") Then
                    labels.Add(CAD1.GetTextString(lHandle) & "@" & CAD1.GetLayer(lHandle))
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Return (labels, layers)
        End Function

        <Fact>
        Public Sub RaglanAndDolmanPieces_AreDraftedOnTheFrontAndBackLayers()
            For Each sForm In {"frmSheaths", "frmBlouses"}
                DaywearStart.OpenForm(sForm)
                For Each sStyle In {"Raglan", "Dolman"}
                    Dim r = DraftStyle(sStyle)
                    Dim sWhat = sForm & " " & sStyle & ": " & String.Join(", ", r.Labels) & " / layers " & String.Join(",", r.Layers)
                    Assert.Contains("Pattern: Front@100", r.Labels)
                    Assert.Contains("Pattern: Back@104", r.Labels)
                    ' Every line of the style sits on the front or back piece's layer.
                    Assert.True(r.Layers.SetEquals({100L, 104L}), sWhat)
                Next
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        <Fact>
        Public Sub DressMidriffPieces_AreDraftedOnTheBeltAndPeplumLayers()
            DaywearStart.OpenForm("frmDresses")
            For Each sStyle In {"Kimono", "Dolman"}
                Dim r = DraftStyle(sStyle)
                Dim sWhat = sStyle & ": " & String.Join(", ", r.Labels)
                Assert.True(r.Labels.Contains("Pattern: Front@100") AndAlso r.Labels.Contains("Pattern: Back@104"), sWhat)
                Assert.True(r.Labels.Contains("Pattern: Midriff Front@144") AndAlso r.Labels.Contains("Pattern: Midriff Back@145"), sWhat)
            Next
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
