Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The chart screen's measurement help: the page a measurement box writes as it is entered opens
    ''' its cells only inside rows, and the bust point box's page is headed with that measurement.
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenMeasureHelpTests

        ''' <summary>Enters the box as the user tabs into it and gives the help page it writes.</summary>
        Private Shared Function HelpPageFor(ByVal txt As Control) As String
            GetType(Control).GetMethod("OnEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(txt, {EventArgs.Empty})
            Application.DoEvents()
            Return IO.File.ReadAllText(gsMeasHelpHTML)
        End Function

        <Fact>
        Public Sub MeasureHelp_CellsOpenOnlyInRowsAndTheBustPointPageIsHeadedWithIt()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            If Not My.MyProject.Forms.frmMeasure.Visible Then My.MyProject.Forms.frmMeasure.Dispose()
            GarmentToolbars("tbCharts")
            Application.DoEvents()
            Dim sPage As String = HelpPageFor(My.MyProject.Forms.frmMeasure.txtBustPt)
            Assert.Contains("From bust apex to bust apex.", sPage)
            ' no cell opens after a row has closed, outside any row
            Assert.DoesNotMatch("</tr>\s*<td", sPage)
            Assert.Contains("""textHelpHeading"">Bust Point", sPage)
            Assert.DoesNotContain("Bra Bust Point", sPage)
        End Sub

    End Class

End Namespace
