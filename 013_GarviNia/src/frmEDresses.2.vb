' Drives the pattern-design form for two style collections, "PMB05" and "PMB07". On load it points
' the shared CAD globals at this form's three canvases, sets the garment type and loads defaults,
' fills the option lists, and shows a preview image for the style. Each option handler below works
' the same way: it stores the clicked control's Tag as an integer code in udtStyle and its Text in
' the matching udtStyleText field, then calls SetCollectionStyleOptions with a key naming what
' changed. Settings combos divide the typed value by udtGlobal.dUnits before storing it and then
' call EnableCollectionsSettingsByStyle. bIsLoading is True only while the form loads, and it
' stops CheckedChanged and SelectedIndexChanged handlers from writing back values the load code
' sets.
Imports System.IO
Imports DevExpress.XtraTab
Imports DevExpress.XtraTab.ViewInfo
Imports CADEngine.NET

Partial Public Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Variables for Style Images in Style Tab"
#End Region

    ''' <summary>
    ''' Full setup runs only when gbHideForm is False. The reminder, overlay button and status bar
    ''' steps run either way. Finally always restores the cursors, refits all three canvases and
    ''' clears gbLoadStyle, gbOpenFromDesigner, gbHideForm and bIsLoading, so these one-shot flags
    ''' never carry into the next load, even after an error.
    ''' </summary>
    Private Sub frmEDresses_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            If gbHideForm = False Then
                ' Set before any control is filled, so guarded handlers ignore the Checked and
                ' SelectedIndex changes the load makes.
                bIsLoading = True

                'DevExpress Skin  
                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                udtGlobal.InterfaceStyle = 0

                'Set System variables for module form name and help file
                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name

                'Set CAD Global variables
                gActiveCAD = CAD1
                ' Shared code draws through these globals. CAD1 becomes the active canvas, CAD2
                ' goes into gsDrawFrontCAD and CAD3 into gsDrawBackCAD, matching the front and
                ' back symbol lookups in their selection handlers below.
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 1 'assume Shell unless exception

                ' The collection name picks the branch below. Any name other than "PMB05" or
                ' "PMB07" skips the garment type, defaults and list loading, but still reaches
                ' SetCollectionStyleOptions and the image lookup.
                udtStyle.CollectionName = gsCollection
                udtStyle.IsCollectionStyle = True

                'set the Frome title text
                Select Case udtStyle.CollectionName
                    Case "PMB05"
                        Me.Text = "Deco Tops, Dresses, and Jackets"
                        ' PMB05 uses garment type 16. The same number goes into
                        ' udtDefault.GarmentType when defaults are loaded.
                        giGarmentType = 16
                        'Load PMB05 Style Names into Listbox
                        LoadPMB05StylesListBox()

                        ' When no saved style is being opened, the records are reset and refilled
                        ' with defaults for the garment type before the combos and lists are
                        ' loaded, so the controls show defaults. When a style is being opened, its
                        ' records are kept as they are.
                        If gbLoadStyle = False Then
                            'Set Default Garment type used for all Collections Settings
                            udtDefault.GarmentType = 16
                            'reset collections structures 
                            ResetCollectionsStructures()
                            'Load defaults into Fit and Style Record
                            'Load Grading, Alteration, Lookup Table Defaults
                            LoadFitDefaultsRecord(udtDefault.GarmentType)
                            LoadDesignDefaultsRecord(udtDefault.GarmentType)
                            LoadShellDefaultsRecord()
                        End If

                        'Load Design Combo Boxes
                        LoadDressComboBoxes()

                        'Drawing Symbols
                        LoadCollectionsDrawingSymbols()

                        ' Load Collections PMB05 Style option listboxes 
                        LoadPMB05FrontNecklinesListBox()
                        LoadPMB05BackNecklinesListBox()
                        LoadPMB05FrontDartsListBox()
                        LoadPMB05BackDartsListBox()
                        LoadPMB05CollarStylesListBox()
                        LoadPMB05SleeveStylesListBox()
                        ' The cuff list loader is the same call in both collections. Every other
                        ' list has its own PMB05 or PMB07 loader.
                        LoadEDressSleeveCuffStylesListBox()
                        LoadPMB05SleeveTreatmentListBox()
                        ' Only PMB05 loads skirt styles. The PMB07 branch hides grpSkirts instead.
                        LoadPMB05SkirtStylesListBox()

                    Case "PMB07" 'ASYMMETRY AND WEARABLE ART
                        Me.Text = "Asymmetry and Wearable Art"
                        ' PMB07 uses garment type 19 and runs the same defaults sequence as PMB05.
                        giGarmentType = 19
                        'Load PMB07 Style Names into Listbox
                        LoadPMB07StylesListBox()

                        If gbLoadStyle = False Then
                            'Set Default Garment type used for all Collections Settings
                            udtDefault.GarmentType = 19
                            'reset collections structures 
                            ResetCollectionsStructures()
                            'Load defaults into Fit and Style Record
                            'Load Grading, Alteration, Lookup Table Defaults
                            LoadFitDefaultsRecord(udtDefault.GarmentType)
                            LoadDesignDefaultsRecord(udtDefault.GarmentType)
                            LoadShellDefaultsRecord()
                        End If

                        'Load Design Combo Boxes
                        LoadDressComboBoxes()

                        'Drawing Symbols
                        LoadCollectionsDrawingSymbols()

                        ' Load Collections PMB07 Style option listboxes 
                        LoadPMB07FrontNecklinesListBox()
                        LoadPMB07BackNecklinesListBox()
                        LoadPMB07FrontDartsListBox()
                        LoadPMB07BackDartsListBox()
                        LoadPMB07CollarStylesListBox()
                        LoadPMB07SleeveStylesListBox()
                        LoadEDressSleeveCuffStylesListBox()
                        LoadPMB07SleeveTreatmentListBox()
                        ' PMB07 has no skirt list, so the whole skirt group is hidden rather than
                        ' left empty.
                        grpSkirts.Visible = False
                End Select

                'Setup all Style Options
                SetCollectionStyleOptions("Style")

                'set default style image 
                Me.picFront.Image = Nothing
                ' The image name is the style name with spaces turned into underscores, plus
                ' ".png" after the collection path. For example, "Wrap Top" becomes
                ' "Wrap_Top.png". picFront is cleared first, and picStyle is only loaded when that
                ' file exists, so a missing image leaves picStyle as it was instead of throwing.
                udtStyle.StylePic = Replace(udtStyleText.UStyle, " ", "_")
                GetCollectionsFilePath(udtStyle.CollectionName, sImagePath)
                sImageName = sImagePath & udtStyle.StylePic & ".png"

                If File.Exists(sImageName) Then
                    picStyle.Load(sImageName)
                End If
            End If

            'Fit defaults reminder
            If CheckforFitDefaultsRecord() = False And udtReminders.SetFitDefaults = True Then 'set fit defaults
                ' This shows only when no fit defaults record exists and the fit defaults reminder
                ' is still switched on. Reminder 7 is chosen before calling Reminders.
                udtReminders.Reminder = 7
                iResponse = Reminders(1)
            End If

            ' The button offers the opposite of the current state. While the overlay is hidden it
            ' reads "Show Overlay" with the show glyph, and while it is shown it reads "Hide
            ' Overlay".
            If Not udtGlobal.ShowSloper Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.ShowSloper
            ElseIf udtGlobal.ShowSloper Then
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.HideSloper
            End If

            ' Shows the current style name in the main form's status bar and makes that item
            ' always visible.
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Catch ex As Exception
            ' The method name is taken by reflection so GeneralError can report which handler
            ' failed.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            ' Each canvas refits its drawing once loading ends. This runs even when setup threw.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)
            ' Clearing bIsLoading last lets user edits reach the style records from here on.
            gbLoadStyle = False
            gbOpenFromDesigner = False
            gbHideForm = False
            bIsLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Refits all three canvases whenever the form changes size, the same way the load does.
    ''' </summary>
    Private Sub frmEDresses_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CAD1.DelayZoomAllTool(50)
        CAD2.DelayZoomAllTool(50)
        CAD3.DelayZoomAllTool(50)
    End Sub

    ''' <summary>
    ''' A selection on CAD1 reads lengths only while gbSaveClickedFlag is True. Otherwise selecting
    ''' there does nothing in this form.
    ''' </summary>
    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        If gbSaveClickedFlag = True Then
            Call GetSelectedLengths()
        End If
    End Sub
    ''' <summary>
    ''' A selection on the CAD2 canvas reads a front symbol name, and one on CAD3 reads a back
    ''' symbol name.
    ''' </summary>
    Private Sub CAD2_SelectObjectEvent() Handles CAD2.SelectObjectEvent
        GetFrontSymbolName()
    End Sub
    Private Sub CAD3_SelectObjectEvent() Handles CAD3.SelectObjectEvent
        GetBackSymbolName()
    End Sub

    ''' <summary>
    ''' Pages are matched by reference against TabPages(0) to TabPages(6), so reordering pages
    ''' changes which branch runs. Despite the SHELL/LINING comments, the flag values go by this
    ''' code: 1 for style, darts, details and settings, 3 for sleeve, 2 for collar and 4 for pocket.
    ''' For example, opening page 2 sets the flag to 3 and passes "SleeveTab". A page past index 6
    ''' changes nothing.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        Try
            If e.Page Is tabAll.TabPages(0) Then                    ''STYLE TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 1
                SetCollectionStyleOptions("StyleTab")

            ElseIf e.Page Is tabAll.TabPages(1) Then                ''DARTS TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 1
                SetCollectionStyleOptions("DartsTab")

            ElseIf e.Page Is tabAll.TabPages(2) Then                ''SLEEVE TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 3
                SetCollectionStyleOptions("SleeveTab")

            ElseIf e.Page Is tabAll.TabPages(3) Then                ''COLLAR TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 2
                SetCollectionStyleOptions("CollarTab")

            ElseIf e.Page Is tabAll.TabPages(4) Then                ''POCKET TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 4
                SetCollectionStyleOptions("PocketTab")

            ElseIf e.Page Is tabAll.TabPages(5) Then                ''DETAILS TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 1
                SetCollectionStyleOptions("DetailsTab")

            ElseIf e.Page Is tabAll.TabPages(6) Then                ''MARKINGS/SETTINGS TAB
                'Set the Active Component flag SHELL=1 or LINING=2
                giComponentFlag = 1
                SetCollectionStyleOptions("SettingsTab")
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The page's TabIndex property is passed, not its position in TabPages, so DisplaySummaries
    ''' receives whatever TabIndex each page was given.
    ''' </summary>
    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            Dim iTabIndex As Integer = e.Page.TabIndex
            Call DisplaySummaries(iTabIndex)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

#Region "Style Tab options"
    ''' <summary>
    ''' Each closure button's Tag must convert to an integer, or CInt throws out of this handler,
    ''' which has no Try. The lower closure code and text are copied from the upper so both always
    ''' match after a click.
    ''' </summary>
    Private Sub optClosure(sender As System.Object, e As System.EventArgs) Handles optClosure0.Click, optClosure1.Click, optClosure2.Click,
                optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click, optClosure7.Click, optClosure8.Click, optClosure15.Click
        udtStyle.UClosure = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyle.LClosure = udtStyle.UClosure
        udtStyleText.UClosure = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        udtStyleText.LClosure = udtStyleText.UClosure
        SetCollectionStyleOptions("UClosure")
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Click on four back closure buttons, not CheckedChanged.
    ''' </summary>
    Private Sub optBClosure0_CheckedChanged(sender As Object, e As EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click
        udtStyle.BClosure = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BClosure = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("BClosure")
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it runs only if attached with AddHandler. It uses the key
    ''' "Collar Styleline", which contains a space.
    ''' </summary>
    Private Sub optCollarLine(sender As Object, e As EventArgs)
        udtStyle.CollarStyleLine = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CollarStyleLine = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("Collar Styleline")
    End Sub

    ''' <summary>
    ''' One click sets both the hemline treatment and the pants hemline to the same code and text.
    ''' </summary>
    Private Sub optHem(sender As Object, e As EventArgs) Handles optHem0.Click, optHem1.Click, optHem10.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click, optHem6.Click, optHem7.Click, optHem8.Click, optHem9.Click
        udtStyle.HemlineTreatment = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.HemlineTreatment = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        udtStyle.PantsHemline = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PantsHemline = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("HemTreatment")
    End Sub

    ''' <summary>
    ''' Only four front dart buttons are wired, and each stores its own Tag as the front darts code.
    ''' </summary>
    Private Sub optFDarts(sender As Object, e As EventArgs) Handles optFDarts10.Click, optFDarts14.Click, optFDarts15.Click, optFDarts17.Click
        udtStyle.FDarts = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.FDarts = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("FDarts")
    End Sub

    Private Sub optFWaistStyle1_CheckedChanged(sender As Object, e As EventArgs) Handles optFWaistStyle1.Click, optFWaistStyle2.Click
        udtStyle.FWaistStyle = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.FWaistStyle = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("FWaistStyle")
    End Sub

    Private Sub optBWaistStyle1_CheckedChanged(sender As Object, e As EventArgs) Handles optBWaistStyle1.Click, optBWaistStyle2.Click
        udtStyle.BWaistStyle = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BWaistStyle = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("BWaistStyle")
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when code sets Checked, so the bIsLoading test keeps the load from
    ''' writing the belt flag. The checkbox state goes straight into BeltedFront.
    ''' </summary>
    Private Sub chkBeltFront_CheckedChanged(sender As Object, e As EventArgs) Handles chkBeltFront.CheckedChanged

        If bIsLoading = False Then
            udtStyle.BeltedFront = chkBeltFront.Checked
            SetCollectionStyleOptions("BeltFront")
        End If

    End Sub

    Private Sub optHemSweep(sender As Object, e As EventArgs) Handles optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click
        udtStyle.HemlineSweep = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.HemlineSweep = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("HemSweep")
    End Sub

    Private Sub optLPocket(sender As Object, e As EventArgs) Handles optLPocket0.Click, optLPocket1.Click, optLPocket10.Click, optLPocket11.Click, optLPocket2.Click, optLPocket3.Click, optLPocket4.Click, optLPocket5.Click, optLPocket6.Click, optLPocket7.Click, optLPocket8.Click, optLPocket9.Click
        udtStyle.LPocket = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LPocket = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("LPocket")
    End Sub

    ''' <summary>
    ''' Writes the same NotchShape field as the shawl notch handler below but passes "NotchType", so
    ''' whichever group was clicked last decides the stored shape.
    ''' </summary>
    Private Sub optNotchType(sender As Object, e As EventArgs) Handles optNotchType1.Click, optNotchType2.Click
        udtStyle.NotchShape = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NotchShape = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("NotchType")
    End Sub

    Private Sub optLapelShape_CheckedChanged(sender As Object, e As EventArgs) Handles optLapelShape1.Click, optLapelShape2.Click
        udtStyle.LapelShape = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LapelShape = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("LapelShape")
    End Sub

    Private Sub optLapel(sender As Object, e As EventArgs) Handles optLapel1.Click, optLapel2.Click, optLapel3.Click
        udtStyle.LapelStyle = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.LapelStyle = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("LapelStyle")
    End Sub

    Private Sub optRollType(sender As Object, e As EventArgs) Handles optRollType1.Click, optRollType2.Click, optRollType3.Click, optRollType4.Click
        udtStyle.CollarRollType = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.CollarRollType = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("CollarRollType")
    End Sub

    ''' <summary>
    ''' Shares NotchShape with the notch type buttons. The "ShawlNotchShape" key is the only
    ''' difference.
    ''' </summary>
    Private Sub optShawlNotchType(sender As Object, e As EventArgs) Handles optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click
        udtStyle.NotchShape = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NotchShape = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("ShawlNotchShape")
    End Sub

    ''' <summary>
    ''' The sheath length code and text are copied into the skirt length fields, so both lengths
    ''' stay equal after any click here.
    ''' </summary>
    Private Sub optSheathLength_Click(sender As Object, e As EventArgs) Handles optSheathLength2.Click, optSheathLength3.Click, optSheathLength4.Click, optSheathLength5.Click, optSheathLength6.Click
        udtStyle.SheathLenOption = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SheathLenOption = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        udtStyle.SkirtLenOption = udtStyle.SheathLenOption
        udtStyleText.SkirtLenOption = udtStyleText.SheathLenOption
        SetCollectionStyleOptions("Length")
    End Sub

    Private Sub optSlvLength(sender As Object, e As EventArgs) Handles optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click, optSlvLength4.Click
        udtStyle.SleeveLenOption = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveLenOption = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("SleeveLength")
    End Sub

    Private Sub optGodetStyle(sender As Object, e As EventArgs) Handles optGodetStyle1.Click, optGodetStyle2.Click, optGodetStyle3.Click
        udtStyle.GodetStyle = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.GodetStyle = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("GodetStyle")
    End Sub

    Private Sub optWaistFit(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        udtStyle.WaistFit = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.WaistFit = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("WaistFit")
    End Sub

    ''' <summary>
    ''' The bodice style buttons store their code in Silhouette, not in a field named after bodice
    ''' style.
    ''' </summary>
    Private Sub optBodiceStyle(sender As Object, e As EventArgs) Handles optBodiceStyle1.Click, optBodiceStyle2.Click, optBodiceStyle3.Click, optBodiceStyle4.Click
        udtStyle.Silhouette = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.Silhouette = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("BodiceStyle")
    End Sub

    Private Sub optSleeveHemShape(sender As Object, e As EventArgs) Handles optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click
        udtStyle.SleeveHemShape = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveHemShape = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("SleeveHemShape")
    End Sub

    Private Sub optPlacket(sender As Object, e As EventArgs) Handles optPlacket0.Click, optPlacket1.Click, optPlacket2.Click, optPlacket3.Click
        udtStyle.SleevePlacket = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleevePlacket = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("SleevePlacket")
    End Sub

    Private Sub optUnderarmSeam(sender As Object, e As EventArgs) Handles optUnderarmSeam1.Click, optUnderarmSeam2.Click, optUnderarmSeam3.Click, optUnderarmSeam4.Click, optUnderarmSeam5.Click, optUnderarmSeam6.Click
        udtStyle.SleeveSeam = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SleeveSeam = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("SleeveSeam")
    End Sub

    Private Sub optBodLength1_Click(sender As System.Object, e As System.EventArgs) Handles optBodLength0.Click, optBodLength1.Click, optBodLength2.Click, optBodLength3.Click, optBodLength4.Click
        udtStyle.ULength = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.ULength = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("ULength")
    End Sub

#End Region

#Region "Design Tab options"
#Region "Style option events"

    ''' <summary>
    ''' Choosing a gore count also sets both waist dart counts to the same number. For example, a
    ''' button tagged 4 leaves NumGores, NumFWaistDarts and NumBWaistDarts all at 4. Only NumGores
    ''' gets a text value.
    ''' </summary>
    Private Sub optGores1_Click(sender As System.Object, e As System.EventArgs) Handles optGores1.Click, optGores2.Click
        udtStyle.NumGores = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NumGores = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        udtStyle.NumFWaistDarts = udtStyle.NumGores
        udtStyle.NumBWaistDarts = udtStyle.NumGores
        SetCollectionStyleOptions("SkirtGores")
    End Sub
    ''' <summary>
    ''' Despite its name, this handles the three inset panel buttons and stores InsetPanel.
    ''' </summary>
    Private Sub optInsetPleats1_Click(sender As System.Object, e As System.EventArgs) Handles optInsetPanel1.Click, optInsetPanel2.Click, optInsetPanel3.Click
        udtStyle.InsetPanel = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.InsetPanel = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("InsetPanel")
    End Sub
    Private Sub optTiers1_Click(sender As System.Object, e As System.EventArgs) Handles optTiers1.Click, optTiers2.Click, optTiers3.Click
        udtStyle.NumTiers = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.NumTiers = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("NumTiers")
    End Sub
    Private Sub optFlounce1_Click(sender As System.Object, e As System.EventArgs) Handles optFlounce1.Click, optFlounce2.Click, optFlounce3.Click, optFlounce4.Click, optFlounce5.Click
        udtStyle.SkirtFlounce = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.SkirtFlounce = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("SkirtFlounce")
    End Sub

    Private Sub optTrim1_Click(sender As System.Object, e As System.EventArgs) Handles optTrim1.Click, optTrim2.Click, optTrim3.Click, optTrim4.Click, optTrim5.Click
        udtStyle.TrimType = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.TrimType = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("TrimType")
    End Sub

    Private Sub optPanelStyle_Click(sender As System.Object, e As System.EventArgs) Handles optPanelStyle1.Click, optPanelStyle2.Click, optPanelStyle3.Click
        udtStyle.PanelStyle = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.PanelStyle = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("PanelStyle")
    End Sub

#End Region
#End Region

#Region "Dart Tab options"

    ''' <summary>
    ''' Dart shape changes pass String.Empty rather than a named key to SetCollectionStyleOptions.
    ''' The back dart handler below does the same for BDartShape.
    ''' </summary>
    Private Sub FDartStyleBtns(sender As System.Object, e As System.EventArgs) Handles optFDartStyle0.Click, optFDartStyle1.Click, optFDartStyle2.Click
        udtStyle.FDartShape = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.FDartShape = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions(String.Empty)
    End Sub
    Private Sub BDartStyleBtns(sender As System.Object, e As System.EventArgs) Handles optBDartStyle0.Click, optBDartStyle1.Click, optBDartStyle2.Click
        udtStyle.BDartShape = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.BDartShape = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions(String.Empty)
    End Sub
#End Region

#Region "Detail Tab option"
    Private Sub optYokeStyle1_Click(sender As System.Object, e As System.EventArgs) Handles optYokeStyle1.Click, optYokeStyle2.Click, optYokeStyle3.Click
        udtStyle.YokeStyle = CInt(DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Tag)
        udtStyleText.YokeStyle = DirectCast(sender, DevExpress.XtraEditors.CheckEdit).Text
        SetCollectionStyleOptions("YokeSeamStyles")
    End Sub
    ''' <summary>
    ''' Guarded for the same reason as the belt checkbox. The gusset flag takes the checkbox state
    ''' and then refreshes with an empty key.
    ''' </summary>
    Private Sub chkSleeveGusset_CheckedChanged(sender As Object, e As EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading = False Then
            udtStyle.SleeveGusset = chkSleeveGusset.Checked
            SetCollectionStyleOptions(String.Empty)
        End If
    End Sub

#End Region

#Region "Settings option events "

    ''' <summary>
    ''' The combo text is divided by udtGlobal.dUnits before storing. For example, text "2" with
    ''' dUnits 2 stores 1. Non-numeric text makes CDbl throw, and there is no Try here.
    ''' </summary>
    Private Sub cmbBeltWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBeltWidth.SelectedIndexChanged

        If bIsLoading = False Then
            udtSetting.BeltWidth = CDbl(cmbBeltWidth.Text) / udtGlobal.dUnits

            EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Strap width uses the same conversion as belt width: combo text divided by dUnits and stored
    ''' as a Double.
    ''' </summary>
    Private Sub cmbStrapWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStrapWidth.SelectedIndexChanged

        If bIsLoading = False Then
            udtSetting.StrapWidth = CDbl(cmbStrapWidth.Text) / udtGlobal.dUnits

            EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The gathers value is divided and then rounded to an integer by CInt, which rounds halves to
    ''' even. For example, text "5" with dUnits 2 gives 2.5, which is stored as 2, while "3" gives
    ''' 1.5, stored as 2.
    ''' </summary>
    Private Sub cmbBodiceGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBodiceGathers.SelectedIndexChanged

        If bIsLoading = False Then
            udtSetting.BodiceGathers = CInt(CInt(cmbBodiceGathers.Text) / udtGlobal.dUnits)

            EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

#End Region

End Class
