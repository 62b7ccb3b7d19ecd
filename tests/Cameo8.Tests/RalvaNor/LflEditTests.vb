' Tests that drive the editor's tools the way a user would. Each Fact runs inside LflStart.Ui and
' starts with OpenEditor, which shows the editor and clears its drawing. The test then adds
' entities and starts a tool in one of two ways: it presses a toolbar button, or it sets
' glCurrUserTool and calls TrackUndo. Clicks on the drawing go through Clicks, and the test reads
' the result back from gActiveCAD by walking its entities. udtText, udtGlobal and udtFilePaths are
' shared globals, so tests that change them keep a copy and restore it in Finally. Message boxes
' are answered through LflHelpTests.RunAnsweringDialogs. Both classes are in the "RalvaNor"
' collection, so xUnit runs them one after another rather than in parallel.
Imports Xunit

Namespace Global.RalvaNor.Tests

    ''' <summary>The editor's text, docker panels, grid, scale, object information, match and quick change, through the editor's tool ids.</summary>
    <Collection("RalvaNor")>
    Public Class LflEditTests

        ''' <summary>Points clicked on the drawing, taken as absolute entry takes them.</summary>
        Private Shared Sub Clicks(ParamArray pts As Double()())
            ' Relative mode is read first so it can be put back afterwards. The caller's mode is
            ' left as it was, while the points below are taken as absolute coordinates.
            Dim bRelative As Boolean = gActiveCAD.GetRelativeMode()
            gActiveCAD.SetRelativeMode(False)
            ' Each point is a two-element array: pt(0) is x and pt(1) is y. Clicks({2, 0}, {3, 0})
            ' sends two separate clicks, in order, and an array with fewer than two values throws.
            For Each pt In pts
                gActiveCAD.SetXYPoint(pt(0), pt(1))
            Next
            gActiveCAD.SetRelativeMode(bRelative)
        End Sub

        ''' <summary>
        ''' Every test that calls this starts with an empty drawing, so the entity counts that tests
        ''' assert are counts of what that test made.
        ''' </summary>
        Private Shared Sub OpenEditor()
            ' ShowForm opens the form named in gsFormFlag. DoEvents lets the editor finish loading
            ' before its drawing is cleared.
            gsFormFlag = "frmEditor"
            ShowForm()
            Application.DoEvents()
            gActiveCAD.ClearDrawing()
        End Sub

        ''' <summary>The Text tool clicked at (5, 6): the text editor it opens.</summary>
        Private Shared Function TextEditorAtClick() As frmTextEditor
            ' With nothing selected, the Text button arms the tool and waits for a point. The
            ' click at (5, 6) opens the editor, and that is where Apply later places the text.
            LflStart.Forms.frmEditor.btnText.PerformClick()
            Clicks({5, 6})
            ' Pumps messages so frmTextEditor has opened before the test reads it.
            Application.DoEvents()
            Return LflStart.Forms.frmTextEditor
        End Function

        ''' <summary>Text tool 2241 on one selected text opens frmTextEditor with it; Apply replaces it.</summary>
        <Fact>
        Public Sub TextToolEditsSelectedText()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddText(2, 3, "Old")
                    gActiveCAD.SelectAll()
                    ' Setting the tool id and calling TrackUndo starts tool 2241 as its toolbar
                    ' item would. Because exactly one text is selected, the editor opens holding
                    ' that text.
                    glCurrUserTool = 2241
                    TrackUndo()
                    Application.DoEvents()

                    Dim f = LflStart.Forms.frmTextEditor
                    Assert.Equal("Old", f.rtfEdit.Text)
                    f.rtfEdit.Text = "New"
                    f.btnApply.PerformClick()
                    ' Purging erased entities first means a count of 1 shows the old text was
                    ' replaced. An erased original left in the drawing would otherwise make the
                    ' count 2.
                    gActiveCAD.PurgeErased()

                    Dim lHandle As Long
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.First(lHandle)
                    ' The kind code 7 checks that the remaining entity is still the same kind as
                    ' the text that was added.
                    Assert.Equal(7L, CLng(gActiveCAD.GetKind(lHandle)))
                    Assert.Equal("New", gActiveCAD.GetTextString(lHandle))
                    ' After Apply the tool id is back at 0, so no tool is left running.
                    Assert.Equal(0, glCurrUserTool)
                End Sub)
        End Sub

        ''' <summary>Centre clicked in frmTextEditor on a text being edited: the editor shows the text centred.</summary>
        <Fact>
        Public Sub TextEditorShowsTheJustificationClicked()
            LflStart.Ui(
                Sub()
                    ' udtText holds the text settings. A copy is kept so that Finally can restore
                    ' it and UpdateTDRSettings can write it back, whatever the test changed.
                    Dim udtOld As NewTextSetting = udtText
                    Try
                        OpenEditor()
                        gActiveCAD.AddText(2, 3, "Old")
                        gActiveCAD.SelectAll()
                        glCurrUserTool = 2241
                        TrackUndo()
                        Application.DoEvents()

                        Dim f = LflStart.Forms.frmTextEditor
                        ' Control.OnClick is protected, so it is called through reflection. This
                        ' raises optJustify2's Click event as a user's click would, on a control
                        ' that has no public PerformClick.
                        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.optJustify2, {EventArgs.Empty})
                        Application.DoEvents()
                        ' The alignment is read from the RichTextBox that rtfEdit holds as its
                        ' first child. SelectAll makes SelectionAlignment describe the whole text,
                        ' not just the caret's paragraph.
                        Dim box = CType(f.rtfEdit.Controls(0), RichTextBox)
                        box.SelectAll()
                        Assert.Equal(HorizontalAlignment.Center, box.SelectionAlignment)
                        f.btnCancel.PerformClick()
                    Finally
                        udtText = udtOld
                        UpdateTDRSettings()
                    End Try
                End Sub)
        End Sub

        ''' <summary>
        ''' Text button with nothing selected: a click on the drawing opens frmTextEditor there, and
        ''' Apply places the new text at the click.
        ''' </summary>
        <Fact>
        Public Sub TextToolPlacesNewTextAtClick()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    Dim f = TextEditorAtClick()
                    ' The click must have opened the editor before any text can be typed into it.
                    Assert.True(f.Visible)
                    f.rtfEdit.Text = "New"
                    f.btnApply.PerformClick()

                    Dim lHandle As Long
                    Dim dX, dY As Double
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.First(lHandle)
                    Assert.Equal("New", gActiveCAD.GetTextString(lHandle))
                    ' Point 0 of the new text is expected at the click. Both coordinates are
                    ' compared to 6 decimal places.
                    gActiveCAD.GetPoint(lHandle, 0, dX, dY)
                    Assert.Equal(5.0, dX, 6)
                    Assert.Equal(6.0, dY, 6)
                End Sub)
        End Sub

        ''' <summary>
        ''' Default ticked in centimetres with a rotation: the next start's text editor shows the height
        ''' and rotation as they were typed (stored in inches and radians, as Apply stores them).
        ''' </summary>
        <Fact>
        Public Sub TextDefaultShowsTypedHeightAndRotationAgain()
            LflStart.Ui(
                Sub()
                    Dim udtOld As NewTextSetting = udtText
                    Dim dOldUnits As Double = udtGlobal.dUnits
                    Dim iOldRound As Integer = udtGlobal.RoundUnits
                    Try
                        OpenEditor()
                        ' A unit factor of 2.54 with rounding to 1 place is used. A typed height
                        ' of 2.5 is stored as 2.5 / 2.54 ≈ 0.984 inches and shown again as 0.984 ×
                        ' 2.54 = 2.5, rounded to "2.5". The rotation of 90 is stored as π/2
                        ' radians and shown again as "90".
                        udtGlobal.dUnits = 2.54
                        udtGlobal.RoundUnits = 1
                        Dim f = TextEditorAtClick()
                        f.cboHeight.Text = "2.5"
                        f.txtRotation.Text = "90"
                        ' Default is ticked and then Cancel is pressed, so the test expects the
                        ' typed values to be kept as defaults even though no text is placed.
                        f.chkDefault.Checked = True
                        f.btnCancel.PerformClick()

                        ' Emptying udtText before LoadTDRSettings means the values shown next can
                        ' only come from what was stored, not from memory.
                        udtText = New NewTextSetting
                        LoadTDRSettings()
                        f = TextEditorAtClick()
                        Assert.Equal("2.5", f.cboHeight.Text)
                        Assert.Equal("90", f.txtRotation.Text)
                        f.btnCancel.PerformClick()
                    Finally
                        ' The unit globals are restored before udtText and UpdateTDRSettings, so
                        ' the settings are written back under the original units.
                        udtGlobal.dUnits = dOldUnits
                        udtGlobal.RoundUnits = iOldRound
                        udtText = udtOld
                        UpdateTDRSettings()
                    End Try
                End Sub)
        End Sub

        ''' <summary>
        ''' A height picked from the list in centimetres, then Cancel: the next text shows the height
        ''' picked.
        ''' </summary>
        <Fact>
        Public Sub TextHeightPickedThenCancelledShowsAgain()
            LflStart.Ui(
                Sub()
                    Dim udtOld As NewTextSetting = udtText
                    Dim iOldUnits As Integer = udtGlobal.iUnits
                    Dim dOldUnits As Double = udtGlobal.dUnits
                    Dim iOldRound As Integer = udtGlobal.RoundUnits
                    Try
                        OpenEditor()
                        udtGlobal.iUnits = 1
                        udtGlobal.dUnits = 2.54
                        udtGlobal.RoundUnits = 1
                        Dim f = TextEditorAtClick()
                        ' IndexOf(5.0) looks up a boxed Double, so it finds the item only if the
                        ' list holds Double values. If it is not found, the index is -1 and
                        ' nothing is picked.
                        f.cboHeight.SelectedIndex = f.cboHeight.Properties.Items.IndexOf(5.0)
                        f.btnCancel.PerformClick()

                        ' The editor is opened again after Cancel. It shows "5" only if the picked
                        ' height was kept as the current height.
                        f = TextEditorAtClick()
                        Assert.Equal("5", f.cboHeight.Text)
                        f.btnCancel.PerformClick()
                    Finally
                        udtGlobal.iUnits = iOldUnits
                        udtGlobal.dUnits = dOldUnits
                        udtGlobal.RoundUnits = iOldRound
                        udtText = udtOld
                        UpdateTDRSettings()
                    End Try
                End Sub)
        End Sub

        ''' <summary>
        ''' Settings saved in centimetres with a rotation: the Settings screen and the text editor show
        ''' the height and rotation as they were typed.
        ''' </summary>
        <Fact>
        Public Sub SettingsTextHeightAndRotationShowAgain()
            LflStart.Ui(
                Sub()
                    Dim udtOld As NewTextSetting = udtText
                    Dim udtPaths As NewFilePath = udtFilePaths
                    Dim iOldUnits As Integer = udtGlobal.iUnits
                    Dim dOldUnits As Double = udtGlobal.dUnits
                    Dim iOldRound As Integer = udtGlobal.RoundUnits
                    Try
                        ' Save also writes the shared FilePaths row: keep the stored paths as they are.
                        udtFilePaths = New NewFilePath
                        ' LoadFilePaths fills the emptied udtFilePaths from storage, so Save
                        ' writes the stored paths back unchanged. The caller's copy is restored at
                        ' the end of Finally.
                        LoadFilePaths()
                        udtGlobal.iUnits = 1
                        udtGlobal.dUnits = 2.54
                        udtGlobal.RoundUnits = 1
                        Dim s = LflStart.Forms.frmSettings
                        s.MdiParent = LflStart.Forms.frmMain
                        s.Show()
                        Application.DoEvents()
                        s.cboHeight.Text = "2.5"
                        s.txtRotation.Text = "90"
                        ' Save can raise modal message boxes. Answering them keeps the click from
                        ' blocking the test.
                        LflHelpTests.RunAnsweringDialogs(Sub() s.btnSave.PerformClick())
                        ' Disposing the form drops the one holding the typed values. The form read
                        ' next has to show what it loads from the reloaded settings.
                        s.Dispose()

                        udtText = New NewTextSetting
                        LoadTDRSettings()
                        s = LflStart.Forms.frmSettings
                        s.Show()
                        Application.DoEvents()
                        Assert.Equal("2.5", s.cboHeight.Text)
                        Assert.Equal("90", s.txtRotation.Text)
                        s.Dispose()

                        OpenEditor()
                        ' The text editor must show the same values as Settings, so both screens
                        ' convert stored inches and radians back to what was typed.
                        Dim f = TextEditorAtClick()
                        Assert.Equal("2.5", f.cboHeight.Text)
                        Assert.Equal("90", f.txtRotation.Text)
                        f.btnCancel.PerformClick()
                    Finally
                        udtGlobal.iUnits = iOldUnits
                        udtGlobal.dUnits = dOldUnits
                        udtGlobal.RoundUnits = iOldRound
                        udtText = udtOld
                        UpdateTDRSettings()
                        udtFilePaths = udtPaths
                    End Try
                End Sub)
        End Sub

        ''' <summary>Offset: the panel's distance, Apply, then the circle picked and the side clicked.</summary>
        <Fact>
        Public Sub OffsetDrawsCircleAtPanelDistance()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    ' With a unit factor of 1, the panel's 0.5 is taken as a drawing distance
                    ' without any conversion.
                    udtGlobal.dUnits = 1
                    gActiveCAD.AddCircle(0, 0, 2, 0)
                    LflStart.Forms.frmEditor.btnOffset.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    Assert.True(dock.fraOF.Visible)
                    dock.txtOF.Text = "0.5"
                    dock.cmdOFApply.PerformClick()
                    ' (2, 0) lies on the radius-2 circle and picks it. (3, 0) lies outside it and
                    ' chooses the outer side, so the offset circle has radius 2 + 0.5 = 2.5.
                    Clicks({2, 0}, {3, 0})
                    ' Closing the docker ends the tool before the drawing is read.
                    CADMouseEvents.CloseDocker()

                    ' a circle's points: its centre, then one on it
                    Dim lHandle As Long
                    Dim dX0, dY0, dX1, dY1 As Double
                    Assert.Equal(2, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.Last(lHandle)
                    gActiveCAD.GetPoint(lHandle, 0, dX0, dY0)
                    gActiveCAD.GetPoint(lHandle, 1, dX1, dY1)
                    ' Point 0 is the centre and point 1 lies on the circle, so the distance
                    ' between them is the radius: √((2.5 − 0)² + 0²) = 2.5.
                    Assert.Equal(2.5, Math.Sqrt((dX1 - dX0) ^ 2 + (dY1 - dY0) ^ 2), 6)
                End Sub)
        End Sub

        ''' <summary>Radial Copy: the panel's span and number of copies about the centre clicked.</summary>
        <Fact>
        Public Sub RadialCopyTurnsCopiesAboutClickedCentre()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    ' The line from (2, 0) to (4, 0) is the object to be copied. It is selected
                    ' before the tool starts.
                    gActiveCAD.AddLine(2, 0, 4, 0)
                    gActiveCAD.SelectAll()
                    LflStart.Forms.frmEditor.btnCopyRadial.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    Assert.True(dock.fraRC.Visible)
                    dock.txtRCDeg.Text = "90"
                    dock.txtRCCopies.Text = "3"
                    dock.cmdRCApply.PerformClick()
                    ' A single click gives the centre of rotation, the origin.
                    Clicks({0, 0})
                    CADMouseEvents.CloseDocker()

                    Dim lHandle As Long
                    Dim dX, dY As Double
                    ' The count of 4 is the original line plus the 3 copies.
                    Assert.Equal(4, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.Last(lHandle)
                    gActiveCAD.GetPoint(lHandle, 1, dX, dY)
                    ' The last copy ends at (0, 4), which is the original end (4, 0) turned
                    ' through the full 90°. The span is therefore shared out among the copies (30°
                    ' each), not turned 90° per copy, which would put the third copy's end at (0,
                    ' −4).
                    Assert.Equal(0.0, dX, 6)
                    Assert.Equal(4.0, dY, 6)
                End Sub)
        End Sub

        ''' <summary>Radial Copy, Offset, Mitre and Rounding with a field left empty show its message and draw nothing.</summary>
        <Fact>
        Public Sub EmptyPanelFieldsShowTheirMessages()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddLine(2, 0, 4, 0)
                    gActiveCAD.SelectAll()
                    LflStart.Forms.frmEditor.btnCopyRadial.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    dock.txtRCDeg.Text = ""
                    dock.txtRCCopies.Text = ""
                    ' With both fields empty only one message appears, so the span angle is
                    ' checked first and the check stops there.
                    Assert.Equal({"Please enter the span angle."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdRCApply.PerformClick()))
                    dock.txtRCDeg.Text = "90"
                    ' Once the angle is filled in, the copies field's own message appears.
                    Assert.Equal({"Please enter the number of copies."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdRCApply.PerformClick()))
                    CADMouseEvents.CloseDocker()

                    LflStart.Forms.frmEditor.btnOffset.PerformClick()
                    dock = LflStart.Forms.frmDocker
                    dock.txtOF.Text = ""
                    Assert.Equal({"Please enter the offset distance."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdOFApply.PerformClick()))
                    CADMouseEvents.CloseDocker()

                    LflStart.Forms.frmEditor.btnMT.PerformClick()
                    dock = LflStart.Forms.frmDocker
                    ' One mitre distance filled in is not enough: both must be given.
                    dock.txtMT0.Text = "1"
                    dock.txtMT1.Text = ""
                    Assert.Equal({"Please enter both mitre distances."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdMTApply.PerformClick()))
                    CADMouseEvents.CloseDocker()

                    LflStart.Forms.frmEditor.btnRN.PerformClick()
                    dock = LflStart.Forms.frmDocker
                    dock.txtRN.Text = ""
                    Assert.Equal({"Enter the rounding radius."}, LflHelpTests.RunAnsweringDialogs(Sub() dock.cmdRNApply.PerformClick()))
                    CADMouseEvents.CloseDocker()
                    ' Only the original line remains, so none of the refused Apply clicks drew
                    ' anything.
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                End Sub)
        End Sub

        ''' <summary>
        ''' Two lines meeting at (10, 0), in view as a user sees them; the tool's button opens its
        ''' panel, fill sets the panel's fields and gives its Apply, and the lines are picked. Returns
        ''' each point of the entities left, as "kind:x,y".
        ''' </summary>
        Private Shared Function ToolOnCorner(btn As DevExpress.XtraBars.BarItem, fill As Func(Of frmDocker, DevExpress.XtraEditors.SimpleButton)) As List(Of String)
            OpenEditor()
            udtGlobal.dUnits = 1
            gActiveCAD.AddLine(0, 0, 10, 0)
            gActiveCAD.AddLine(10, 0, 10, 10)
            ' Zooming brings both lines into view. The clicks at the lines' midpoints can then
            ' pick them as they would pick on screen.
            gActiveCAD.ZoomAllTool()
            btn.PerformClick()
            fill(LflStart.Forms.frmDocker).PerformClick()
            ' (5, 0) is the midpoint of the horizontal line and (10, 5) is the midpoint of the
            ' vertical one, so each click picks one side of the corner at (10, 0).
            Clicks({5, 0}, {10, 5})
            CADMouseEvents.CloseDocker()
            ' Originals that the tool erased are purged, so they do not add stale points to the
            ' list.
            gActiveCAD.PurgeErased()

            Dim lPoints As New List(Of String)
            Dim lHandle As Long
            Dim dX, dY As Double
            ' First and Next walk every entity. For each one, GetPoint returns False after its
            ' last point, which ends the inner loop.
            Dim bOK As Boolean = gActiveCAD.First(lHandle)
            While bOK
                Dim i As Integer = 0
                While gActiveCAD.GetPoint(lHandle, i, dX, dY)
                    ' Coordinates are rounded to 6 places so that floating-point noise still gives
                    ' strings such as "1:9,0".
                    lPoints.Add(CLng(gActiveCAD.GetKind(lHandle)) & ":" & Math.Round(dX, 6) & "," & Math.Round(dY, 6))
                    i += 1
                End While
                bOK = gActiveCAD.Next(lHandle)
            End While
            Return lPoints
        End Function

        ''' <summary>Mitre: the panel's two distances, Apply, then the corner's two lines picked: a line cuts the corner.</summary>
        <Fact>
        Public Sub MitreCutsCornerAtPanelDistances()
            LflStart.Ui(
                Sub()
                    Dim lPoints = ToolOnCorner(LflStart.Forms.frmEditor.btnMT,
                        Function(dock)
                            Assert.True(dock.fraMT.Visible)
                            dock.txtMT0.Text = "1"
                            dock.txtMT1.Text = "2"
                            Return dock.cmdMTApply
                        End Function)
                    ' The six points are two per trimmed line plus two for the mitre line.
                    ' Distance 1 along the horizontal line gives (9, 0), distance 2 up the
                    ' vertical line gives (10, 2), and the corner point (10, 0) is gone.
                    Assert.Equal(6, lPoints.Count)
                    Assert.Contains("1:9,0", lPoints)
                    Assert.Contains("1:10,2", lPoints)
                    Assert.DoesNotContain("1:10,0", lPoints)
                End Sub)
        End Sub

        ''' <summary>Rounding: the panel's radius, Apply, then the corner's two lines picked: an arc of that radius joins them.</summary>
        <Fact>
        Public Sub RoundingJoinsCornerWithArcOfPanelRadius()
            LflStart.Ui(
                Sub()
                    Dim lPoints = ToolOnCorner(LflStart.Forms.frmEditor.btnRN,
                        Function(dock)
                            Assert.True(dock.fraRN.Visible)
                            dock.txtRN.Text = "2"
                            Return dock.cmdRNApply
                        End Function)
                    ' an arc's points: its ends with a point between
                    Assert.Equal(7, lPoints.Count)
                    Assert.Contains("8:8,0", lPoints)
                    Assert.Contains("8:10,2", lPoints)
                    Assert.DoesNotContain("1:10,0", lPoints)
                End Sub)
        End Sub

        ''' <summary>
        ''' Tape Measure: the selected lines' lengths taken into its two fields and added, the sum
        ''' copied to the Length box; with nothing selected a field shows its message.
        ''' </summary>
        <Fact>
        Public Sub TapeMeasureAddsSelectedLengths()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    ' With the unit setting at 0, the lengths are read as drawn: 10 for the long
                    ' line and 4 for the short one.
                    udtGlobal.iUnits = 0
                    Dim hLong, hShort As Long
                    gActiveCAD.AddLine(0, 0, 10, 0)
                    gActiveCAD.Last(hLong)
                    gActiveCAD.AddLine(0, 2, 4, 2)
                    gActiveCAD.Last(hShort)
                    ' Nothing is selected when the first field is pressed, which brings up the
                    ' refusal message checked below.
                    gActiveCAD.DeSelectAll()
                    Dim frm = LflStart.Forms.frmEditor
                    frm.btnTapeMeasure.PerformClick()
                    Dim f = LflStart.Forms.frmTapeMeas
                    Assert.True(f.Visible)
                    Assert.Equal({"Please select the objects to measure and fill in both lengths."}, LflHelpTests.RunAnsweringDialogs(Sub() f.btnTM0.PerformClick()))
                    ' After the refusal the field is left empty, so no length was taken.
                    Assert.Equal("", f.txtTM0.Text)

                    gActiveCAD.Select(hLong)
                    f.btnTM0.PerformClick()
                    gActiveCAD.DeSelectAll()
                    gActiveCAD.Select(hShort)
                    f.btnTM1.PerformClick()
                    ' The sign button adds the two fields: 10 + 4 = 14.
                    f.TMSign0.PerformClick()
                    Assert.Equal("14", f.lblTM0.Text)
                    f.btnTMCopy0.PerformClick()
                    ' The copy button puts the sum into the editor's Length box.
                    Assert.Equal("14", CStr(frm.txtCopyLength.EditValue))
                    f.btnTMDone.PerformClick()
                End Sub)
        End Sub

        ''' <summary>Calculator: its keys add 12 and 3; Radius -> Circ takes the 15 as a radius.</summary>
        <Fact>
        Public Sub CalculatorAddsAndTurnsRadiusToCircumference()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    LflStart.Forms.frmEditor.btnCalculator.PerformClick()
                    Dim f = LflStart.Forms.frmCalc
                    Assert.True(f.Visible)
                    ' The keys 1, 2, +, 3, = type 12 + 3, and the display shows 15.
                    For Each btn In {f.btn1, f.btn2, f.btnPlus, f.btn3, f.btnEquals}
                        btn.PerformClick()
                    Next
                    Assert.Equal("15", f.lblDisplay.Text)
                    f.cmdConvertRadians.PerformClick()
                    ' Taking 15 as a radius gives a circumference of 2π × 15 = 30π ≈ 94.25. It is
                    ' rounded to RoundUnits places, as the display rounds it, before the
                    ' comparison.
                    Assert.Equal(Math.Round(30 * Math.PI, udtGlobal.RoundUnits), CDbl(f.lblDisplay.Text), 6)
                    f.btnDone.PerformClick()
                End Sub)
        End Sub

        ''' <summary>
        ''' Grid Settings: the panel's columns, rows and cell size draw the grid on layer 18; Grid
        ''' View hides and shows it, Grid Delete (answered Yes) removes it.
        ''' </summary>
        <Fact>
        Public Sub GridSettingsDrawGridThatViewHidesAndDeleteRemoves()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    udtGlobal.dUnits = 1
                    Dim frm = LflStart.Forms.frmEditor
                    frm.btnSetGrid.PerformClick()
                    Dim dock = LflStart.Forms.frmDocker
                    Assert.True(dock.fraGR.Visible)
                    ' Two columns by one row of 1 × 1 cells are drawn with the unit factor at 1,
                    ' so the sizes are drawing units.
                    dock.txtGRSts.Text = "2"
                    dock.txtGRRows.Text = "1"
                    dock.txtGRWidth.Text = "1"
                    dock.txtGRHeight.Text = "1"
                    dock.cmdGRApply.PerformClick()
                    ' two cells: four lines and a snap point each
                    Assert.Equal(10, LflStart.EntityCount(gActiveCAD))
                    ' The grid lives on its own layer, 18. Viewing and deleting the grid act on
                    ' that layer.
                    Assert.True(gActiveCAD.GetLayerHasData(18))

                    ' Each click of Grid View toggles whether layer 18 is displayed: the first
                    ' hides it and the second shows it again.
                    frm.btnViewGrid.PerformClick()
                    Assert.False(gActiveCAD.GetLayerDisplay(18))
                    frm.btnViewGrid.PerformClick()
                    Assert.True(gActiveCAD.GetLayerDisplay(18))
                    ' Delete asks for confirmation, and answering Yes empties layer 18.
                    LflHelpTests.RunAnsweringDialogs(Sub() frm.btnDeleteGrid.PerformClick(), "Yes")
                    Assert.False(gActiveCAD.GetLayerHasData(18))
                End Sub)
        End Sub

        ''' <summary>Calculate and Scale: the selection's length taken as From, scaled to the length typed.</summary>
        <Fact>
        Public Sub CalculateAndScaleScalesSelectionToLength()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    udtGlobal.dUnits = 1
                    udtGlobal.iUnits = 0
                    gActiveCAD.AddLine(0, 0, 10, 0)
                    gActiveCAD.SelectAll()
                    LflStart.Forms.frmEditor.btnCalcScale.PerformClick()
                    Dim f = LflStart.Forms.frmCalcScale
                    Assert.True(f.Visible)
                    ' The sign button copies the selected line's length into From, which is 10.
                    f.TMSign0.PerformClick()
                    Assert.Equal("10", f.txtScaleFrom.Text)
                    f.txtScaleTo.Text = "5"
                    ' Scaling from 10 to 5 is a factor of 0.5, so the line's horizontal span
                    ' becomes 5.
                    f.cmdCalcScaleApply.PerformClick()
                    f.Close()

                    Dim lHandle As Long
                    Dim dX0, dY0, dX1, dY1 As Double
                    ' Purging first lets Last find the scaled line rather than an erased original.
                    gActiveCAD.PurgeErased()
                    gActiveCAD.Last(lHandle)
                    gActiveCAD.GetPoint(lHandle, 0, dX0, dY0)
                    gActiveCAD.GetPoint(lHandle, 1, dX1, dY1)
                    Assert.Equal(5.0, dX1 - dX0, 6)
                End Sub)
        End Sub

        ''' <summary>frmObjectInfo (tool 2161) lists a selected line's kind and points.</summary>
        <Fact>
        Public Sub ObjectInfoListsSelectedLine()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddLine(1, 2, 5, 2)
                    gActiveCAD.SelectAll()
                    udtGlobal.iUnits = 0

                    ' The form is shown directly. Its text describes the current selection, and
                    ' DoEvents lets it finish loading before the text is read.
                    Dim f = LflStart.Forms.frmObjectInfo
                    f.Show()
                    Application.DoEvents()
                    Dim sInfo As String = f.txtObjectInfo.Text
                    f.Close()

                    Assert.Contains("Line", sInfo)
                    ' Each point is listed as "x, y", so the line's ends appear as "1, 2" and "5,
                    ' 2".
                    Assert.Contains("1, 2", sInfo)
                    Assert.Contains("5, 2", sInfo)
                End Sub)
        End Sub

        ''' <summary>In converted units an arc's centre and radius are scaled like its points and length.</summary>
        <Fact>
        Public Sub ObjectInfoScalesArcCentreAndRadius()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    gActiveCAD.AddArc(4, 2, 2, 4, 0, 2)
                    gActiveCAD.SelectAll()
                    Dim iUnits As Integer = udtGlobal.iUnits
                    Dim dUnits As Double = udtGlobal.dUnits
                    ' The expected 5.08 is 2 × 2.54, so the arc's centre coordinates and radius
                    ' are taken as 2 before conversion, and the conversion factor must turn 2 into
                    ' 5.08.
                    udtGlobal.iUnits = eUnits.SI
                    udtGlobal.dUnits = IN_TO_CM

                    Dim f = LflStart.Forms.frmObjectInfo
                    f.Show()
                    Application.DoEvents()
                    Dim sInfo As String = f.txtObjectInfo.Text
                    f.Close()
                    ' The units are restored before the assertions, so a failing assertion does
                    ' not leave converted units behind for later tests.
                    udtGlobal.iUnits = iUnits
                    udtGlobal.dUnits = dUnits

                    ' 5.08 is rounded to RoundUnits places to match what the form prints.
                    Dim s508 As String = CStr(Math.Round(5.08, udtGlobal.RoundUnits))
                    Assert.Contains("Center: " & vbTab & s508 & ", " & s508, sInfo)
                    Assert.Contains("Radius: " & vbTab & s508, sInfo)
                End Sub)
        End Sub

        ''' <summary>Delete Invalid Objects (1071) keeps a group whose lines lie around the origin.</summary>
        <Fact>
        Public Sub DeleteInvalidKeepsGroupAroundOrigin()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    ' The two crossing lines pass through the origin, so their extent lies on both
                    ' sides of zero.
                    gActiveCAD.AddLine(-2, -3, 2, 3)
                    gActiveCAD.AddLine(-2, 3, 2, -3)
                    gActiveCAD.SelectAll()
                    ' Tool 2100 on both selected lines leaves a single entity in their place.
                    glCurrUserTool = 2100
                    TrackUndo()
                    gActiveCAD.PurgeErased()
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))

                    glCurrUserTool = 1071
                    ' The message about empty symbols must not appear, and the one entity, of kind
                    ' 14, must survive.
                    Dim lShown = LflHelpTests.RunAnsweringDialogs(Sub() TrackUndo())
                    Assert.DoesNotContain("1 empty symbols were erased.", lShown)
                    Dim lHandle As Long
                    Assert.Equal(1, LflStart.EntityCount(gActiveCAD))
                    gActiveCAD.First(lHandle)
                    Assert.Equal(14L, CLng(gActiveCAD.GetKind(lHandle)))
                End Sub)
        End Sub

        ''' <summary>Match (2134) takes a line's width/style/colour as defaults; Quick Change (1089) puts them on another.</summary>
        <Fact>
        Public Sub MatchThenQuickChangeCopiesProperties()
            LflStart.Ui(
                Sub()
                    OpenEditor()
                    Dim hSource, hTarget As Long
                    gActiveCAD.AddLine(0, 0, 10, 0)
                    gActiveCAD.Last(hSource)
                    ' The source line is given a colour of (255, 0, 0), width 4 and type 38 so
                    ' that each property can be traced to the target.
                    gActiveCAD.SetColor(hSource, Color.FromArgb(255, 0, 0))
                    gActiveCAD.SetLineWidth(hSource, 4)
                    gActiveCAD.SetLineType(hSource, 38)
                    gActiveCAD.AddLine(0, 5, 10, 5)
                    gActiveCAD.Last(hTarget)

                    gActiveCAD.DeSelectAll()
                    gActiveCAD.Select(hSource)
                    glCurrUserTool = 2134
                    ' Match reads the selected source line into the Obj defaults that the next
                    ' assertions check.
                    TrackUndo()
                    Assert.Equal(3, Obj.Width)
                    Assert.Equal(38, Obj.Style)
                    Assert.Equal(255, CInt(Obj.Color.R))

                    gActiveCAD.DeSelectAll()
                    gActiveCAD.Select(hTarget)
                    glCurrUserTool = 1089
                    ' Quick Change applies the current defaults to the selected target line, so
                    ' its width, type and colour should match the source's.
                    TrackUndo()
                    Assert.Equal(4L, CLng(gActiveCAD.GetLineWidth(hTarget)))
                    Assert.Equal(38L, CLng(gActiveCAD.GetLineType(hTarget)))
                    Dim lR, lG, lB As Long
                    gActiveCAD.GetColorRGB(hTarget, lR, lG, lB)
                    ' The red part is 255 and the green part 0, which shows the target's colour
                    ' came from the source.
                    Assert.Equal(255L, lR)
                    Assert.Equal(0L, lG)
                End Sub)
        End Sub
    End Class

End Namespace
