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

        ''' <summary>The darts drawn on a layer: for each upright line whose top two other lines (the legs) meet, running down
        ''' to its foot's level, its length, the spread of the legs' feet and its foot's level.</summary>
        Private Shared Function Darts(cad As CADEngine.NET.CADControl, lLayer As Long) As List(Of Double())
            Dim lines As New List(Of Double())
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = lLayer AndAlso cad.GetKind(lHandle) = 1 Then
                    Dim x0, y0, x1, y1 As Double
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    lines.Add({x0, y0, x1, y1})
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Dim found As New List(Of Double())
            For Each c In lines.Where(Function(l) Math.Abs(l(0) - l(2)) < 0.0001)
                Dim tx As Double = c(0), ty As Double = Math.Max(c(1), c(3)), by As Double = Math.Min(c(1), c(3))
                ' the legs run from the top to the level of the centre's foot
                Dim feet = lines.Where(Function(l) l IsNot c).Select(Function(l) If(Math.Abs(l(0) - tx) < 0.0001 AndAlso Math.Abs(l(1) - ty) < 0.0001 AndAlso Math.Abs(l(3) - by) < 0.0001, l(2),
                                                                                 If(Math.Abs(l(2) - tx) < 0.0001 AndAlso Math.Abs(l(3) - ty) < 0.0001 AndAlso Math.Abs(l(1) - by) < 0.0001, l(0), Double.NaN))).
                                 Where(Function(x) Not Double.IsNaN(x)).ToList()
                If feet.Count = 2 Then found.Add({ty - by, Math.Abs(feet(0) - feet(1)), by})
            Next
            Return found
        End Function

        ' A Peplum jacket lined (Lining and Facings) with a back dart: the lining back's first dart tip
        ' stands UBDartLength above the waist, as the lining back places it, and its centre runs
        ' straight down from there to the fin length, on every draft (not from the waist, nor slanting
        ' to the foot of the last draft's second dart).
        <Fact>
        Public Sub Draft_APeplumLiningsBackDartTipStandsTheDartLengthAboveTheWaist()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Peplum")
            MensStart.ClickOption(frm.lstMainStyles)
            Dim iDarts As Integer = udtStyle.NumBTorsoDarts
            Try
                MensStart.ClickOption(frm.optBTorsoDarts1)
                Assert.Equal(1, udtStyle.NumBTorsoDarts)
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                MensStart.ClickOption(frm.optLining2)
                Assert.Equal(2, udtStyle.Lining)
                Dim dFin, dHem As Double
                GetShirtFinLength(dFin, dHem)
                For iDraft As Integer = 1 To 2
                    If iDraft = 2 Then MensStart.ClickOption(frm.optLining2)
                    Assert.Equal(udtSetting.UBDartLength - dFin, Darts(frm.CAD1, LayerList.FacingBackLayer).Max(Function(d) d(0)), 6)
                Next
            Finally
                MensStart.ClickOption(frm.optLining1)
                frm.tabAll.SelectedTabPage = frm.tabStyle
                MensStart.ClickOption(frm.Controls.Find("optBTorsoDarts" & iDarts, True)(0))
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

        ' A Peplum jacket with two back torso darts drafts both darts of its back (104) as wide as the
        ' back's dart width (a quarter of the dart width setting), the second as the first: not 0 before
        ' any lining was drafted, nor the width a lining drafted before left. The waist lengths it records
        ' for the peplum and belt, back and (with two front torso darts) front, are the drawn waists less
        ' both darts.
        <Fact>
        Public Sub Draft_APeplumsSecondBackDartIsAsWideAsTheFirst()
            MensStart.OpenGarmentForm("frmJackets")
            Dim frm = My.MyProject.Forms.frmJackets
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Peplum")
            MensStart.ClickOption(frm.lstMainStyles)
            Dim iDarts As Integer = udtStyle.NumBTorsoDarts
            Dim iFDarts As Integer = udtStyle.NumFTorsoDarts
            Try
                MensStart.ClickOption(frm.optFTorsoDarts2)
                MensStart.ClickOption(frm.optBTorsoDarts2)
                Assert.Equal(2, udtStyle.NumBTorsoDarts)
                Assert.Equal(2, udtStyle.NumFTorsoDarts)
                Dim dWidth As Double = Math.Round(udtSetting.DartWidth / 4, 6)
                Dim found = Darts(frm.CAD1, 104)
                Assert.Equal({dWidth, dWidth}, found.Select(Function(d) Math.Round(d(1), 6)).ToArray())
                ' the drawn waist: the longest level line of the piece at its darts' feet, less the darts
                Dim Waist = Function(lLayer As Long) As Double
                                Dim onLayer = Darts(frm.CAD1, lLayer)
                                Dim dWaist As Double = 0
                                Dim lHandle As Long
                                Dim bOK As Boolean = frm.CAD1.FirstValid(lHandle)
                                While bOK
                                    If frm.CAD1.GetLayer(lHandle) = lLayer AndAlso frm.CAD1.GetKind(lHandle) = 1 Then
                                        Dim x0, y0, x1, y1 As Double
                                        frm.CAD1.GetPoint(lHandle, 0, x0, y0)
                                        frm.CAD1.GetPoint(lHandle, 1, x1, y1)
                                        If Math.Abs(y0 - onLayer(0)(2)) < 0.0001 AndAlso Math.Abs(y1 - onLayer(0)(2)) < 0.0001 Then dWaist = Math.Max(dWaist, Math.Abs(x1 - x0))
                                    End If
                                    bOK = frm.CAD1.NextValid(lHandle)
                                End While
                                Return dWaist - onLayer.Sum(Function(d) d(1))
                            End Function
                Assert.Equal(2, Darts(frm.CAD1, 100).Count)
                Assert.Equal(Waist(104), gdBWaistLength, 6)
                Assert.Equal(Waist(100), gdFWaistLength, 6)
            Finally
                MensStart.ClickOption(frm.Controls.Find("optFTorsoDarts" & iFDarts, True)(0))
                MensStart.ClickOption(frm.Controls.Find("optBTorsoDarts" & iDarts, True)(0))
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Classic")
                MensStart.ClickOption(frm.lstMainStyles)
            End Try
        End Sub

    End Class

End Namespace
