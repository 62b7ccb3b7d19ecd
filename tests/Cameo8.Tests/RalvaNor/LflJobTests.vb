Imports Xunit

Namespace Global.RalvaNor.Tests

    ''' <summary>One test per Line for Line job, each through the program's own code after its start.</summary>
    <Collection("RalvaNor")>
    Public Class LflJobTests

        ''' <summary>The home screen's Women button opens the women's designer with its styles.</summary>
        <Fact>
        Public Sub HomeWomenButtonOpensWomensDesigner()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmWelcome"
                    ShowForm()
                    giGarmentType = gnBLOUSE
                    LflStart.Forms.frmWelcome.btnWomen.PerformClick()
                    Application.DoEvents()

                    Assert.Equal("frmWDesigner", gsFormFlag)
                    Dim captions = LflStart.Forms.frmWDesigner.galleryStyle.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem)().Select(Function(i) i.Caption).ToList()
                    Assert.Equal({"Basic", "Shirt", "Tunic"}, captions)
                    Assert.Equal("Basic", udtStyleText.UStyle)
                End Sub)
        End Sub

        ''' <summary>In evaluation mode the editor opens the demo skirt drawing.</summary>
        <Fact>
        Public Sub EditorOpensDemoSkirtInEvaluation()
            LflStart.Ui(
                Sub()
                    ' A fresh editor, as opening it from the home screen gives.
                    gsPrevFormLoadedFlag = "frmEditor"
                    UnloadPrevFormLoaded()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()

                    Assert.False(gbRetailMode)
                    Assert.Equal("Demo_Skirt", gsDrawingName)
                    Assert.Equal(10, LflStart.EntityCount(LflStart.Forms.frmEditor.CAD1))
                End Sub)
        End Sub

        ''' <summary>
        ''' Home with an unsaved new drawing, Yes to saving it, and Save As closed without a name: the
        ''' editor stays open with the drawing, still marked unsaved.
        ''' </summary>
        <Fact>
        Public Sub HomeKeepsTheDrawingWhenSaveAsIsCancelled()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    Dim f = LflStart.Forms.frmEditor
                    f.CAD1.ClearDrawing()
                    f.CAD1.AddText(2, 3, "Unsaved")
                    gsDrawingName = "Drawing 1"
                    gbDrawingHasChanged = True

                    ' Yes in the message box, then the file dialog closed as Cancel closes it.
                    Dim tmr As New Timer With {.Interval = 200}
                    AddHandler tmr.Tick, Sub()
                                             For Each frm In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible AndAlso o.Modal).ToList()
                                                 If TypeOf frm Is frmDialog Then
                                                     Dim dlg = CType(frm, frmDialog)
                                                     Call {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}.First(Function(b) b.Visible AndAlso b.Text = "Yes").PerformClick()
                                                 Else
                                                     frm.Close()
                                                 End If
                                             Next
                                         End Sub
                    tmr.Start()
                    f.btnHome.PerformClick()
                    tmr.Stop()
                    Application.DoEvents()

                    Assert.False(f.IsDisposed)
                    Assert.True(gbDrawingHasChanged)
                    Assert.Equal(1, LflStart.EntityCount(f.CAD1))
                    gbDrawingHasChanged = False
                End Sub)
        End Sub

        ''' <summary>Erasing is undone from the undo file TrackUndo saved first.</summary>
        <Fact>
        Public Sub EraseIsUndone()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    giUndoLevel = 0
                    Dim iBefore As Integer = LflStart.EntityCount(gActiveCAD)

                    gActiveCAD.SelectAll()
                    glCurrUserTool = 2070
                    TrackUndo()
                    gActiveCAD.PurgeErased()
                    Assert.Equal(1, giUndoLevel)
                    Assert.Equal(0, LflStart.EntityCount(gActiveCAD))

                    glCurrUserTool = 2163
                    TrackUndo()
                    Assert.Equal(0, giUndoLevel)
                    Assert.Equal(iBefore, LflStart.EntityCount(gActiveCAD))
                End Sub)
        End Sub

        ''' <summary>
        ''' The docker's rotate-by-units input turns the selection about the first point by
        ''' the arc length typed, counter clockwise: 1 in at a 10 in radius is 0.1 rad.
        ''' </summary>
        <Fact>
        Public Sub DockerRotateByUnitsTurnsSelection()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmEditor"
                    ShowForm()
                    Application.DoEvents()
                    gActiveCAD.ClearDrawing()
                    gActiveCAD.AddLine(0, 0, 10, 0)
                    gActiveCAD.SelectAll()
                    gdpP0.X = 0 : gdpP0.Y = 0
                    gdpP1.X = 10 : gdpP1.Y = 0
                    udtGlobal.dUnits = 1
                    LflStart.Forms.frmDocker.txtRU.Text = "1"

                    RotateByUnitsEvent(EnumRotateDirection.CounterClockwise)
                    gActiveCAD.PurgeErased()

                    Dim lHandle As Long
                    Dim dX, dY As Double
                    gActiveCAD.First(lHandle)
                    gActiveCAD.GetPoint(lHandle, 1, dX, dY)
                    Assert.Equal(10 * Math.Cos(0.1), dX, 6)
                    Assert.Equal(10 * Math.Sin(0.1), dY, 6)
                End Sub)
        End Sub

        ''' <summary>
        ''' Next in the designer goes to the style's first design step, loads its choices,
        ''' and a choice is kept in the style.
        ''' </summary>
        <Fact>
        Public Sub DesignerNextShowsFirstStepAndKeepsChoice()
            LflStart.Ui(
                Sub()
                    giGarmentType = gnBLOUSE
                    gsFormFlag = "frmWDesigner"
                    ShowForm()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmWDesigner
                    frm.ShowGarment()

                    frm.btnNext.PerformClick()

                    Assert.Equal("Front Neckline", gsCurrentNav)
                    Dim items = frm.galleryOptions1.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem)().ToList()
                    Assert.Equal({"Jewel", "Vee", "Scoop", "Square"}, items.Select(Function(i) i.Caption).ToList())
                    frm.ApplyOption(gsCurrentNav, items(1))
                    Assert.Equal(2, udtStyle.FNeckline)
                End Sub)
        End Sub

        ''' <summary>The men's pants walk ends at Integrated Pocket, which lists its pockets and keeps the pick.</summary>
        <Fact>
        Public Sub DesignerLastStepListsThePockets()
            LflStart.Ui(
                Sub()
                    giGarmentType = gnPANTS
                    gsFormFlag = "frmMDesigner"
                    ShowForm()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmMDesigner
                    frm.ShowGarment()
                    For i As Integer = 1 To 20
                        If gsCurrentNav = "Integrated Pocket" Then Exit For
                        frm.btnNext.PerformClick()
                    Next

                    Assert.Equal("Integrated Pocket", gsCurrentNav)
                    Dim items = frm.galleryOptions1.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem)().ToList()
                    Assert.Equal({"None", "Patch", "Slash"}, items.Select(Function(i) i.Caption).ToList())
                    frm.ApplyOption(gsCurrentNav, items(1))
                    Assert.Equal(2, udtStyle.LPocket)
                End Sub)
        End Sub

        ''' <summary>A swimsuit with a waistline and a panty style goes on from Waistline to Panty Style.</summary>
        <Fact>
        Public Sub DesignerSwimwearWaistlineGoesOnToPantyStyle()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmWDesigner"
                    GarmentToolbars("tbHome")
                    LflStart.Forms.frmWelcome.btnWomen.PerformClick()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmWDesigner
                    frm.mnuGarment.LinksPersistInfo.Select(Function(l) l.Item).First(Function(i) CInt(i.Tag) = gnSWIMWEAR).PerformClick()
                    udtCount.ULength = True
                    udtCount.PantyStyle = True
                    LflHelpTests.RunAnsweringDialogs(
                        Sub()
                            For i As Integer = 1 To 20
                                If Not frm.btnNext.Enabled Then Exit For
                                frm.btnNext.PerformClick()
                            Next
                        End Sub)

                    Assert.Equal({"Style", "Bodice Style", "Front Neckline", "Waistline", "Panty Style"}, giNavigation.Take(giNavFlag + 1).ToList())
                End Sub)
        End Sub

        ''' <summary>A men's shirt with facings and a hem shape shows Hem Shape after Facings and Lining.</summary>
        <Fact>
        Public Sub DesignerShirtFacingsGoOnToHemShape()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmMDesigner"
                    GarmentToolbars("tbHome")
                    LflStart.Forms.frmWelcome.btnMen.PerformClick()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmMDesigner
                    frm.mnuGarment.LinksPersistInfo.Select(Function(l) l.Item).First(Function(i) CInt(i.Tag) = gnSHIRT).PerformClick()
                    udtCount.Linings = True
                    udtCount.HemShape = True
                    LflHelpTests.RunAnsweringDialogs(
                        Sub()
                            For i As Integer = 1 To 20
                                If gsCurrentNav = "Hem Shape" Or gsCurrentNav = "Integrated Pocket" Then Exit For
                                frm.btnNext.PerformClick()
                            Next
                        End Sub)

                    Assert.Equal("Hem Shape", gsCurrentNav)
                    Assert.Equal("Facings and Lining", giNavigation(giNavFlag - 1))
                    Dim items = frm.galleryOptions1.Gallery.Groups(0).Items.Cast(Of DevExpress.XtraBars.Ribbon.GalleryItem)().ToList()
                    Assert.Equal({"Straight", "Curved"}, items.Select(Function(i) i.Caption).ToList())
                End Sub)
        End Sub

        ''' <summary>A men's yoked shirt with no yoke picked goes on from Yokes to Sleeve Style.</summary>
        <Fact>
        Public Sub DesignerMensYokedShirtGoesOnToSleeveStyle()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmMDesigner"
                    GarmentToolbars("tbHome")
                    LflStart.Forms.frmWelcome.btnMen.PerformClick()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmMDesigner
                    frm.mnuGarment.LinksPersistInfo.Select(Function(l) l.Item).First(Function(i) CInt(i.Tag) = gnSHIRT).PerformClick()
                    udtCount = New NewStyleCount
                    udtCount.Yoke = True
                    udtCount.SleeveStyle = True

                    Dim lSteps As New List(Of String)
                    LflHelpTests.RunAnsweringDialogs(
                        Sub()
                            For i As Integer = 1 To 3
                                If gsCurrentNav = "Sleeve Style" Then Exit For
                                frm.btnNext.PerformClick()
                                lSteps.Add(gsCurrentNav)
                            Next
                        End Sub)

                    Assert.Equal({"Yokes", "Sleeve Style"}, lSteps)
                End Sub)
        End Sub

        ''' <summary>
        ''' A jumpsuit whose only design step is the back neckline goes on from Back
        ''' Neckline to Integrated Pocket.
        ''' </summary>
        <Fact>
        Public Sub DesignerJumpsuitBackNecklineWalksOnToThePocket()
            LflStart.Ui(
                Sub()
                    gsFormFlag = "frmWDesigner"
                    GarmentToolbars("tbHome")
                    LflStart.Forms.frmWelcome.btnWomen.PerformClick()
                    Application.DoEvents()
                    Dim frm As frmDesigner = LflStart.Forms.frmWDesigner
                    frm.mnuGarment.LinksPersistInfo.Select(Function(l) l.Item).First(Function(i) CInt(i.Tag) = gnJUMPSUIT).PerformClick()
                    udtCount = New NewStyleCount
                    udtCount.BNeck = True

                    Dim lSteps As New List(Of String)
                    For i As Integer = 1 To 20
                        If gsCurrentNav = "Integrated Pocket" Then Exit For
                        frm.btnNext.PerformClick()
                        lSteps.Add(gsCurrentNav)
                    Next

                    Assert.Equal({"Back Neckline", "Integrated Pocket"}, lSteps)
                End Sub)
        End Sub

        ''' <summary>
        ''' Print from the designer opens the print screen with the style's drawings; in
        ''' evaluation mode printing the patterns prints nothing and leaves no temporary file.
        ''' </summary>
        <Fact>
        Public Sub DesignerPrintInEvaluationPrintsNothing()
            LflStart.Ui(
                Sub()
                    giGarmentType = gnBLOUSE
                    gsFormFlag = "frmWDesigner"
                    ShowForm()
                    Application.DoEvents()

                    GarmentToolbars("tbPrint")
                    Application.DoEvents()
                    Assert.Equal("frmPrint", gsFormFlag)
                    Assert.Same(LflStart.Forms.frmPrint.CAD2, CAD2)

                    LflStart.Forms.frmPrint.btnPrintPatterns.PerformClick()
                    Assert.False(IO.File.Exists(gsSystemPath & "\Contents\TempPrint.pat"))

                    LflStart.Forms.frmPrint.btnBack.PerformClick()
                    Assert.Equal("frmWDesigner", gsFormFlag)
                End Sub)
        End Sub

        ''' <summary>The text settings are saved to and read back from TDRSettings.</summary>
        <Fact>
        Public Sub TextSettingsSavedAndLoaded()
            LflStart.Ui(
                Sub()
                    Dim dOld As Double = udtText.TextHeight
                    udtText.TextHeight = 0.25
                    UpdateTDRSettings()
                    udtText.TextHeight = 0
                    LoadTDRSettings()
                    Assert.Equal(0.25, udtText.TextHeight, 6)
                    udtText.TextHeight = dOld
                    UpdateTDRSettings()
                End Sub)
        End Sub

        ''' <summary>The font chosen on the Settings screen is saved and read back at the next start.</summary>
        <Fact>
        Public Sub SettingsScreenSavesFont()
            LflStart.Ui(
                Sub()
                    ' Save also writes the shared FilePaths row: keep the stored paths as they are.
                    Dim udtPaths As NewFilePath = udtFilePaths
                    udtFilePaths = New NewFilePath
                    LoadFilePaths()
                    ' A font other than the one stored.
                    LoadTDRSettings()
                    Dim sFont As String = If(udtText.FontName = "Arial", "Tahoma", "Arial")
                    Dim f = LflStart.Forms.frmSettings
                    f.MdiParent = LflStart.Forms.frmMain
                    f.Show()
                    Application.DoEvents()
                    f.cboFont.Text = sFont
                    Dim lShown = LflHelpTests.RunAnsweringDialogs(Sub() f.btnSave.PerformClick())
                    f.Close()
                    Assert.Equal({"Settings have been saved."}, lShown)

                    udtText.FontName = ""
                    LoadTDRSettings()
                    Assert.Equal(sFont, udtText.FontName)
                    udtText.FontName = "Verdana"
                    UpdateTDRSettings()
                    udtFilePaths = udtPaths
                End Sub)
        End Sub

        ''' <summary>A style-settings help page is built as HTML.</summary>
        <Fact>
        Public Sub SettingsHelpPageIsBuilt()
            LflStart.Ui(
                Sub()
                    gsSettingsHelpHTML = IO.Path.Combine(IO.Path.GetTempPath(), "lfl_settings_help.html")
                    GenerateSettingsHTML("Back Vent Height")
                    Dim sPage As String = IO.File.ReadAllText(gsSettingsHelpHTML)
                    Assert.Contains("Back vent height specifies the height of the jacket back vent.", sPage)
                End Sub)
        End Sub

    End Class

End Namespace
