Imports Xunit

Namespace Global.BribeDor.Tests

    ''' <summary>
    ''' The Dimensions tab as the screen draws it. The document shows in a RichTextBox, which keeps a
    ''' line as runs of one format (tags) and draws each run as one string where its first character
    ''' lies: a value split over two runs is drawn over itself ("9.75" as "957").
    ''' </summary>
    <Collection("MensLibrary")>
    Public Class MensShownDimensionsTests

        ''' <summary>The runs the box draws on the line that begins with sLabel, without the line's end.</summary>
        Private Shared Function DrawnRuns(ByVal box As RichTextBox, ByVal sLabel As String) As String()
            Const f = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
            Dim doc As Object = GetType(TextBoxBase).GetField("document", f).GetValue(box)
            Dim getLine = doc.GetType().GetMethod("GetLine", f, Nothing, {GetType(Integer)}, Nothing)
            Dim runs As New List(Of String)
            For i As Integer = 1 To CInt(doc.GetType().GetProperty("Lines", f).GetValue(doc))
                Dim line As Object = getLine.Invoke(doc, New Object() {i})
                Dim sText As String = line.GetType().GetField("text", f).GetValue(line).ToString()
                If Not sText.StartsWith(sLabel) Then Continue For
                Dim tag As Object = line.GetType().GetField("tags", f).GetValue(line)
                While tag IsNot Nothing
                    Dim t As Type = tag.GetType()
                    Dim sRun As String = sText.Substring(CInt(t.GetProperty("Start").GetValue(tag)) - 1, CInt(t.GetProperty("Length").GetValue(tag))).TrimEnd(ChrW(10))
                    If sRun <> "" Then runs.Add(sRun)
                    tag = t.GetProperty("Next").GetValue(tag)
                End While
            Next
            Return runs.ToArray()
        End Function

        <Fact>
        Public Sub Dimensions_TheFrontNeckLengthIsDrawnAsOneRunBesideItsLabel()
            MensStart.OpenGarmentForm("frmShirts")
            Dim frm = My.MyProject.Forms.frmShirts
            frm.tabPatterns.SelectedTabPage = frm.tabDimensions
            Application.DoEvents()
            ' the value GarmentDimensionsRTF writes for the drafted neck
            Dim sValue As String = RoundNum(gdFNeckLength * udtGlobal.dUnits * 2).ToString
            Dim box As RichTextBox = frm.rtfDimensions.Controls.OfType(Of RichTextBox)().Single()
            Assert.Equal({"Front Neck Length:" & vbTab, sValue}, DrawnRuns(box, "Front Neck Length:"))
        End Sub

        ' The Armband Case's style summary gives its opening as drafted: height 4 and width 3, not a
        ' length the case does not use (the Neck Tie's, left from the screen's first style) and the
        ' case's width (4).
        <Fact>
        Public Sub Summary_TheArmbandCasesOpeningRowsShowTheOpeningHeightAndWidth()
            MensStart.OpenGarmentForm("frmAccessories")
            Dim frm = My.MyProject.Forms.frmAccessories
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Armband Case")
            MensStart.ClickOption(frm.lstMainStyles)
            Assert.Equal("Armband Case", udtStyleText.UStyle)
            frm.tabPatterns.SelectedTabPage = frm.tabSummary
            Application.DoEvents()
            Assert.Contains("Opening Height:" & vbCrLf & "4" & vbCrLf, frm.rtfSummary.Text)
            Assert.Contains("Opening Width:" & vbCrLf & "3" & vbCrLf, frm.rtfSummary.Text)
            frm.tabPatterns.SelectedTabPage = frm.tabPatt
            Application.DoEvents()
        End Sub

        ' A belted Peplum jacket's summary gives the belt width the belt is drafted to (2), not the
        ' kick pleat height (7).
        <Fact>
        Public Sub Summary_ABeltedPeplumsBeltWidthRowShowsTheBeltWidth()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Peplum")
            MensStart.ClickOption(frm.lstMainStyles)
            Try
                frm.chkBeltFront.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.BeltedFront)
                Assert.NotEqual(udtSetting.KickPleatHeight, udtSetting.BeltWidth)
                frm.tabPatterns.SelectedTabPage = frm.tabSummary
                Application.DoEvents()
                Assert.Contains("Belt Width:" & vbCrLf & RoundNum(udtSetting.BeltWidth * udtGlobal.dUnits).ToString & vbCrLf, frm.rtfSummary.Text)
            Finally
                frm.tabPatterns.SelectedTabPage = frm.tabPatt
                frm.chkBeltFront.Checked = False
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

    End Class

End Namespace
