' Drives the ethnic-style editor form. It fills the option lists, applies defaults and shows the
' stored style picture on load, and re-zooms its three CAD views. Each option handler copies the
' clicked CheckEdit's Tag, as an integer code, and its Text, as a label, into the matching fields
' of udtStyle and udtStyleText. It then calls SetCollectionStyleOptions with a key naming what
' changed. The bIsLoading flag is set for the whole of the load and is checked by the
' CheckedChanged and SelectedIndexChanged handlers, so values set while controls are filled do not
' trigger updates. The settings combos divide their entries by udtGlobal.dUnits before storing
' them, and they refresh through EnableCollectionsSettingsByStyle instead.
#Region "Imports"

Imports CADEngine.PLUSUtility
Imports CADEngine.NET
Imports CADEngine
Imports System.IO
Imports System.Math
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraTab

#End Region

Partial Public Class frmEthnic
    Inherits DevExpress.XtraEditors.XtraForm

#Region "frmEthnic"

#End Region

#Region "frmEthnic Load Routines"

    ''' <summary>
    ''' When gbHideForm is True, the whole setup block is skipped. The fit-defaults reminder, the
    ''' overlay button and the status bar are still updated. The Finally block always restores
    ''' cursors, re-zooms the views and clears the one-shot flags, even if any step throws.
    ''' </summary>
    Private Sub frmEthnic_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try

            If Not gbHideForm Then

                ' Stays True until the Finally block, so handlers guarded by bIsLoading ignore the
                ' Checked and SelectedIndexChanged events that fire while lists and combos are
                ' being filled.
                bIsLoading = True

                LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

                udtGlobal.InterfaceStyle = GarmentID.eldfStyleImage

                gsFormFlag = Me.Name
                gsHelpFlag = Me.Name
                ' Stores this form's three CAD controls in the shared globals. The CAD2 and CAD3
                ' selection events further down read front and back symbols, which matches the
                ' DrawFront and DrawBack roles assigned here.
                gActiveCAD = CAD1
                gsDrawFrontCAD = CAD2
                gsDrawBackCAD = CAD3

                giComponentFlag = CADComponent.cadcStyle
                udtStyle.CollectionName = gsCollection
                udtStyle.IsCollectionStyle = True
                Me.Text = "Ethnic Styles"
                giGarmentType = GarmentID.eldtEthnic

                Call LoadPMB08StylesListBox()

                ' A False gbLoadStyle means a new style, so the collection structures are reset
                ' for the ethnic garment type. The reset runs before the fit, design and shell
                ' defaults are loaded, so the defaults are applied to fresh structures. When a
                ' style is being loaded, the existing udtStyle values are kept. The flag is
                ' cleared in Finally, so a later open starts fresh unless the caller sets it
                ' again.
                If gbLoadStyle = False Then
                    udtDefault.GarmentType = GarmentID.eldtEthnic
                    Call ResetCollectionsStructures()
                    LoadFitDefaultsRecord(udtDefault.GarmentType)
                    LoadDesignDefaultsRecord(udtDefault.GarmentType)
                    LoadShellDefaultsRecord()
                End If

                Call LoadPMB08FrontNecklinesListBox()
                Call LoadPMB08BackNecklinesListBox()

                Call LoadPMB08CollarStylesListBox()

                Call LoadPMB08SleeveStylesListBox()
                Call LoadPMB08SleeveCuffsListBox(True)
                Call LoadPMB08SleeveTreatmentListBox()
                Call LoadPMB08SkirtStylesListBox()

                Call LoadDressComboBoxes()

                Call LoadCollectionsDrawingSymbols()

                ' Runs only after every list box and combo has been filled, so the option state it
                ' applies has controls to act on.
                Call SetCollectionStyleOptions("Style")

                ' Only picFront is cleared. If no image file is found below, picStyle keeps
                ' whatever it last showed.
                picFront.Image = Nothing

                ' Builds the picture file name from the style label by replacing spaces with
                ' underscores. For example, "Long Kurta" becomes "Long_Kurta".
                udtStyle.StylePic = Replace(udtStyleText.UStyle, " ", "_")

                Call GetCollectionsFilePath(udtStyle.CollectionName, sImagePath)

                ' The folder and name are joined directly with no separator added, so the path
                ' returned by GetCollectionsFilePath must already end with one. The example above
                ' would give the folder followed by "Long_Kurta.png".
                sImageName = sImagePath & udtStyle.StylePic & ".png"

                ' A missing image is not an error. The picture is loaded only when the file
                ' exists.
                If System.IO.File.Exists(sImageName) Then
                    picStyle.Load(sImageName)
                End If

            End If

            ' Sits outside the gbHideForm block, so the reminder can show even when the form was
            ' opened hidden. It fires only when no fit-defaults record exists and the reminder
            ' setting is on.
            If CheckforFitDefaultsRecord = False Then
                If udtReminders.SetFitDefaults Then
                    udtReminders.Reminder = ReminderType.eltSetFitDefaults
                    iResponse = Reminders(RemindersFlagType.eltContinueMsg)
                End If
            End If

            ' The button always offers the opposite of the current state. When the overlay is
            ' hidden, it reads "Show Overlay" with the ShowSloper glyph.
            If udtGlobal.ShowSloper = False Then
                tbSloper.Caption = "Show Overlay"
                tbSloper.Glyph = My.Resources.Resources.ShowSloper
            ElseIf udtGlobal.ShowSloper = True Then
                tbSloper.Caption = "Hide Overlay"
                tbSloper.Glyph = My.Resources.Resources.HideSloper
            End If

            ' Shows the style label on the main form's status bar whether or not setup ran.
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
            frmMain.sbStyleName.Visibility = BarItemVisibility.Always

        Catch ex As Exception
            ' Errors go to GeneralError together with this method's name instead of propagating
            ' out of the Load event.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally

            ' Reset Variables
            Me.Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default

            ' Placed in Finally so all three views are zoomed to fit even when loading failed
            ' partway.
            CAD1.DelayZoomAllTool(50)
            CAD2.DelayZoomAllTool(50)
            CAD3.DelayZoomAllTool(50)

            ' These flags are one-shot requests from the caller. Clearing them here means the next
            ' open of the form behaves as a plain new style unless they are set again.
            gbLoadStyle = False
            gbOpenFromDesigner = False
            gbHideForm = False
            bIsLoading = False
        End Try

    End Sub

#End Region

#Region "Resize Routine"

    ''' <summary>
    ''' Re-zooms all three views on every resize so the drawings stay fitted to the new size.
    ''' </summary>
    Private Sub frmEthnic_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        CAD1.DelayZoomAllTool(50)

        CAD2.DelayZoomAllTool(50)

        CAD3.DelayZoomAllTool(50)

    End Sub

#End Region

#Region "CADControl Event Routines"

    ''' <summary>
    ''' Selections on the main view only collect lengths while a save is in progress, as signalled
    ''' by gbSaveClickedFlag. Otherwise they are ignored.
    ''' </summary>
    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent
        If gbSaveClickedFlag Then
            Call GetSelectedLengths()
        End If
    End Sub

    Private Sub CAD2_SelectObjectEvent() Handles CAD2.SelectObjectEvent
        Call GetFrontSymbolName()
    End Sub

    Private Sub CAD3_SelectObjectEvent() Handles CAD3.SelectObjectEvent
        Call GetBackSymbolName()
    End Sub

#End Region

#Region "tabAll Routines"

    ''' <summary>
    ''' Maps each tab by position to a CAD component and an options key. The Style, Darts and
    ''' Settings tabs all use cadcStyle but pass different keys. Any page after index 5 changes
    ''' nothing.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        Try

            ' Style Tab
            If e.Page Is tabAll.TabPages(0) Then
                giComponentFlag = CADComponent.cadcStyle
                Call SetCollectionStyleOptions("StyleTab")
                ' Darts Tab
            ElseIf e.Page Is tabAll.TabPages(1) Then
                giComponentFlag = CADComponent.cadcStyle
                Call SetCollectionStyleOptions("DartsTab")
                ' Sleeve Tab
            ElseIf e.Page Is tabAll.TabPages(2) Then
                giComponentFlag = CADComponent.cadcSleeve
                Call SetCollectionStyleOptions("SleeveTab")
                ' Collar/NL Tab
            ElseIf e.Page Is tabAll.TabPages(3) Then
                giComponentFlag = CADComponent.cadcDetail
                Call SetCollectionStyleOptions("CollarTab")
                ' Hem/Pocket Tab
            ElseIf e.Page Is tabAll.TabPages(4) Then
                giComponentFlag = CADComponent.cadcPocket
                Call SetCollectionStyleOptions("PocketTab")
                ' Settings Tab
            ElseIf e.Page Is tabAll.TabPages(5) Then
                giComponentFlag = CADComponent.cadcStyle
                Call SetCollectionStyleOptions("SettingsTab")

            End If

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged
        Try
            ' Passes the page's TabIndex property, which is its tab-order value and not its
            ' position in TabPages. The summary shown therefore depends on each page's TabIndex
            ' being set to the intended value.
            Dim lIndex As Integer = e.Page.TabIndex
            Call DisplaySummaries(lIndex)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

#End Region

#Region "Style Routines"


    ''' <summary>
    ''' Each closure button's Tag must hold an integer code, or CInt throws. The upper closure is
    ''' copied to the lower closure, so both always end up with the same code and label.
    ''' </summary>
    Private Sub optClosure(sender As Object, e As EventArgs) Handles optClosure0.Click, optClosure1.Click, optClosure3.Click, optClosure4.Click, optClosure5.Click, optClosure6.Click, optClosure7.Click, optClosure8.Click, optClosure15.Click
        udtStyle.UClosure = CInt(CType(sender, CheckEdit).Tag)
        udtStyle.LClosure = udtStyle.UClosure
        udtStyleText.UClosure = CType(sender, CheckEdit).Text
        udtStyleText.LClosure = udtStyleText.UClosure
        Call SetCollectionStyleOptions("UClosure")
    End Sub

    ''' <summary>
    ''' The back closure is stored on its own and does not touch the upper or lower closure fields.
    ''' </summary>
    Private Sub optBClosure0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optBClosure0.Click, optBClosure1.Click, optBClosure2.Click, optBClosure3.Click, optBClosure5.Click
        udtStyle.BClosure = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.BClosure = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("BClosure")
    End Sub

    Private Sub optCollarLine(sender As System.Object, e As System.EventArgs)
        udtStyle.CollarStyleLine = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.CollarStyleLine = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("Collar Styleline")
    End Sub

    ''' <summary>
    ''' The one Tag value and label are written to both the hemline treatment and the pants hemline,
    ''' keeping the two in step.
    ''' </summary>
    Private Sub optHem(sender As Object, e As EventArgs) Handles optHem0.Click, optHem1.Click, optHem2.Click, optHem3.Click, optHem4.Click, optHem5.Click, optHem6.Click, optHem10.Click
        udtStyle.HemlineTreatment = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.HemlineTreatment = CType(sender, CheckEdit).Text
        udtStyle.PantsHemline = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.PantsHemline = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("HemTreatment")
    End Sub

    ''' <summary>
    ''' Only four front dart buttons are wired here. Their Tags supply the FDarts code directly.
    ''' </summary>
    Private Sub optFDarts(sender As Object, e As EventArgs) Handles optFDarts14.Click, optFDarts15.Click, optFDarts17.Click, optFDarts10.Click
        udtStyle.FDarts = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.FDarts = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("FDarts")
    End Sub

    Private Sub optFWaistStyle1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optFWaistStyle1.Click, optFWaistStyle2.Click
        udtStyle.FWaistStyle = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.FWaistStyle = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("FWaistStyle")
    End Sub

    Private Sub optBWaistStyle1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optBWaistStyle1.Click, optBWaistStyle2.Click
        udtStyle.BWaistStyle = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.BWaistStyle = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("BWaistStyle")
    End Sub

    ''' <summary>
    ''' Reads the checkbox directly. The bIsLoading guard stops the value being written while the
    ''' form is filling controls.
    ''' </summary>
    Private Sub chkBeltFront_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkBeltFront.CheckedChanged
        If bIsLoading = False Then
            udtStyle.BeltedFront = chkBeltFront.Checked
            Call SetCollectionStyleOptions("BeltFront")
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the belt checkbox, so the pleat flag changes only on a user action.
    ''' </summary>
    Private Sub chkSFPleat_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSFPleat.CheckedChanged
        If bIsLoading = False Then
            udtStyle.SsBoxPleat = chkSFPleat.Checked
            Call SetCollectionStyleOptions("SsPleat")
        End If
    End Sub


#End Region

#Region "Design Details Routines"

    Private Sub optHemSweep(sender As Object, e As EventArgs) Handles optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click
        udtStyle.HemlineSweep = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.HemlineSweep = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("HemSweep")
    End Sub

    ''' <summary>
    ''' Twelve pocket buttons share this handler. Whichever was clicked last sets LPocket.
    ''' </summary>
    Private Sub optLPocket(sender As Object, e As EventArgs) Handles optLPocket1.Click, optLPocket9.Click, optLPocket8.Click, optLPocket5.Click, optLPocket4.Click, optLPocket3.Click, optLPocket7.Click, optLPocket10.Click, optLPocket6.Click, optLPocket2.Click, optLPocket0.Click, optLPocket11.Click
        udtStyle.LPocket = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.LPocket = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("LPocket")
    End Sub

    ''' <summary>
    ''' Writes NotchShape, the same field that the shawl notch handler below also writes.
    ''' </summary>
    Private Sub optNotchType(sender As Object, e As EventArgs) Handles optNotchType1.Click, optNotchType2.Click
        udtStyle.NotchShape = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.NotchShape = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("NotchType")
    End Sub

    Private Sub optLapelShape_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optLapelShape1.Click, optLapelShape2.Click
        udtStyle.LapelShape = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.LapelShape = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("LapelShape")
    End Sub

    Private Sub optLapel(sender As Object, e As EventArgs) Handles optLapel1.Click, optLapel2.Click, optLapel3.Click
        udtStyle.LapelStyle = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.LapelStyle = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("LapelStyle")
    End Sub

    Private Sub optRollType(sender As Object, e As EventArgs) Handles optRollType1.Click, optRollType2.Click, optRollType3.Click, optRollType4.Click
        udtStyle.CollarRollType = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.CollarRollType = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("CollarRollType")
    End Sub

    ''' <summary>
    ''' Shares NotchShape with optNotchType, so the last button clicked in either group wins. Only
    ''' the key passed to SetCollectionStyleOptions tells the two apart.
    ''' </summary>
    Private Sub optShawlNotchType(sender As Object, e As EventArgs) Handles optShawlNotchType1.Click, optShawlNotchType2.Click, optShawlNotchType3.Click
        udtStyle.NotchShape = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.NotchShape = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("ShawlNotchShape")
    End Sub

    ''' <summary>
    ''' The skirt length code is kept one below the sheath code. For example, Tag 3 stores
    ''' SheathLenOption 3 and SkirtLenOption 2. The label is copied unchanged.
    ''' </summary>
    Private Sub optSheathLength_Click(sender As Object, e As EventArgs) Handles optSheathLength2.Click, optSheathLength3.Click, optSheathLength4.Click, optSheathLength5.Click, optSheathLength6.Click
        udtStyle.SheathLenOption = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.SheathLenOption = CType(sender, CheckEdit).Text
        'This is for the skirt patterns (overlays)
        udtStyle.SkirtLenOption = udtStyle.SheathLenOption - 1
        udtStyleText.SkirtLenOption = udtStyleText.SheathLenOption
        Call SetCollectionStyleOptions("Length")
    End Sub

    ''' <summary>
    ''' Sets only the sleeve length. The options routine decides what else follows from it.
    ''' </summary>
    Private Sub optSlvLength(sender As Object, e As EventArgs) Handles optSlvLength1.Click, optSlvLength2.Click, optSlvLength3.Click, optSlvLength4.Click
        udtStyle.SleeveLenOption = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.SleeveLenOption = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("SleeveLength")
    End Sub

    Private Sub optGodetStyle(sender As Object, e As EventArgs) Handles optGodetStyle1.Click, optGodetStyle2.Click, optGodetStyle3.Click
        udtStyle.GodetStyle = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.GodetStyle = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("GodetStyle")
    End Sub

    ''' <summary>
    ''' Waist fit code and label come straight from the clicked button.
    ''' </summary>
    Private Sub optWaistFit(sender As Object, e As EventArgs) Handles optWaistFit1.Click, optWaistFit2.Click, optWaistFit3.Click
        udtStyle.WaistFit = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.WaistFit = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("WaistFit")
    End Sub

    Private Sub optSleeveHemShape(sender As Object, e As EventArgs) Handles optSleeveHemShape1.Click, optSleeveHemShape2.Click, optSleeveHemShape3.Click, optSleeveHemShape4.Click
        udtStyle.SleeveHemShape = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.SleeveHemShape = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("SleeveHemShape")
    End Sub

    Private Sub optPlacket(sender As Object, e As EventArgs) Handles optPlacket2.Click, optPlacket1.Click, optPlacket3.Click, optPlacket0.Click
        udtStyle.SleevePlacket = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.SleevePlacket = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("SleevePlacket")
    End Sub

    ''' <summary>
    ''' Six underarm seam buttons write the single SleeveSeam code.
    ''' </summary>
    Private Sub optUnderarmSeam(sender As Object, e As EventArgs) Handles optUnderarmSeam4.Click, optUnderarmSeam5.Click, optUnderarmSeam6.Click, optUnderarmSeam2.Click, optUnderarmSeam1.Click, optUnderarmSeam3.Click
        udtStyle.SleeveSeam = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.SleeveSeam = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("SleeveSeam")
    End Sub

    ''' <summary>
    ''' Body length buttons set ULength. They are wired in no particular order, so each button's Tag
    ''' decides the stored value.
    ''' </summary>
    Private Sub optBodLength1_Click(sender As Object, e As EventArgs) Handles optBodLength3.Click, optBodLength4.Click, optBodLength0.Click, optBodLength1.Click, optBodLength2.Click
        udtStyle.ULength = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.ULength = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("ULength")
    End Sub

    ''' <summary>
    ''' The number of gores also sets the front and back waist dart counts. For example, Tag 2 makes
    ''' NumGores, NumFWaistDarts and NumBWaistDarts all 2, replacing any earlier dart counts.
    ''' </summary>
    Private Sub optGores1_Click(sender As Object, e As EventArgs) Handles optGores1.Click, optGores2.Click
        udtStyle.NumGores = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.NumGores = CType(sender, CheckEdit).Text
        udtStyle.NumFWaistDarts = udtStyle.NumGores
        udtStyle.NumBWaistDarts = udtStyle.NumGores
        Call SetCollectionStyleOptions("SkirtGores")
    End Sub

    ''' <summary>
    ''' Flounce code and label are stored before the options refresh, so the refresh sees the new
    ''' choice.
    ''' </summary>
    Private Sub optFlounce1_Click(sender As Object, e As EventArgs) Handles optFlounce1.Click, optFlounce2.Click, optFlounce3.Click, optFlounce4.Click, optFlounce5.Click
        udtStyle.SkirtFlounce = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.SkirtFlounce = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("SkirtFlounce")
    End Sub

#End Region

#Region "Darts Tab Routines"

    ''' <summary>
    ''' Passes an empty key, so the options refresh is not told which option changed. Front and back
    ''' dart shapes use separate fields.
    ''' </summary>
    Private Sub FDartStyleBtns(sender As Object, e As EventArgs) Handles optFDartStyle0.Click, optFDartStyle1.Click, optFDartStyle2.Click
        udtStyle.FDartShape = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.FDartShape = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions(String.Empty)
    End Sub

    Private Sub BDartStyleBtns(sender As Object, e As EventArgs) Handles optBDartStyle0.Click, optBDartStyle1.Click, optBDartStyle2.Click
        udtStyle.BDartShape = CInt(CType(sender, CheckEdit).Tag)
        udtStyleText.BDartShape = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions(String.Empty)
    End Sub

#End Region

#Region "Update Side Seam Lengths By Sleeve Style"

    ''' <summary>
    ''' Only one yoke button is wired. CType to Integer converts the Tag the same way CInt does
    ''' elsewhere.
    ''' </summary>
    Private Sub optYokeStyle1_Click(sender As Object, e As EventArgs) Handles optYokeStyle1.Click
        udtStyle.YokeStyle = CType(CType(sender, CheckEdit).Tag, Integer)
        udtStyleText.YokeStyle = CType(sender, CheckEdit).Text
        Call SetCollectionStyleOptions("YokeSeamStyles")
    End Sub

#End Region

#Region "Style Tab Informational Flags"

    ''' <summary>
    ''' The gusset flag is written only outside loading and then refreshes with an empty key.
    ''' </summary>
    Private Sub chkSleeveGusset_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSleeveGusset.CheckedChanged
        If bIsLoading = False Then
            udtStyle.SleeveGusset = chkSleeveGusset.Checked
            Call SetCollectionStyleOptions(String.Empty)
        End If
    End Sub


#End Region

#Region "Settings Routines"

    ''' <summary>
    ''' Stores the entry divided by udtGlobal.dUnits. For example, text "3" with dUnits 2 stores
    ''' 1.5. Text that is not numeric makes CDbl throw, and there is no handler here to catch it.
    ''' </summary>
    Private Sub cmbBeltWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBeltWidth.SelectedIndexChanged
        If bIsLoading = False Then
            udtSetting.BeltWidth = CDbl(cmbBeltWidth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Converted and guarded the same way as the belt width. This refreshes through
    ''' EnableCollectionsSettingsByStyle rather than SetCollectionStyleOptions.
    ''' </summary>
    Private Sub cmbStrapWidth_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStrapWidth.SelectedIndexChanged
        If bIsLoading = False Then
            udtSetting.StrapWidth = CDbl(cmbStrapWidth.Text) / udtGlobal.dUnits
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

    Private Sub cmbBodiceGathers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBodiceGathers.SelectedIndexChanged
        If bIsLoading = False Then
            ' Unlike the widths, the result is converted back to an integer, and CInt rounds
            ' halves to even. For example, "5" with dUnits 2 gives 2.5, which is stored as 2,
            ' while "7" gives 3.5, which is stored as 4.
            udtSetting.BodiceGathers = CInt(CInt(cmbBodiceGathers.Text) / udtGlobal.dUnits)
            Call EnableCollectionsSettingsByStyle(String.Empty)
        End If
    End Sub

#End Region

End Class
