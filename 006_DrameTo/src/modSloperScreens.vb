''' <summary>
''' What the three sloper screens (frmWSlopers, frmMSlopers, frmCSlopers) share: the slopers each
''' body type drafts (the style names modPatterns.DrawWomenSlopers, DrawMenSlopers and
''' DrawChildrenSlopers know, in their order) and the screen start, done as 005's garment screens do
''' it: screen flags and drawing controls, defaults of a new style, the style list, the draft.
''' </summary>
Module modSloperScreens

    Friend Function GetSloperStyles(ByVal iBodyType As Integer) As String()
        Select Case iBodyType
            Case eBodyType.Men
                Return {"Shirt", "Slacks", "Knit Shirt", "Knit Pants", "Leotard", "Jumpsuit"}
            Case eBodyType.Child
                Return {"Top", "Dress", "Skirt", "Slacks", "Knit Shirt", "Knit Pants", "Knit Skirt", "Leotard", "Bodysuit"}
            Case Else
                Return {"Sheath", "Dress", "Princess Sheath", "Strapless Sheath", "Slacks", "Skirt", "Knit Sheath",
                        "Knit Pants", "Knit Skirt", "Leotard", "Bodysuit", "Bra", "Corset"}
        End Select
    End Function

    ''' <summary>
    ''' Load of a sloper screen: unless a style is being loaded, a new style starts from the
    ''' defaults with the body type's first sloper; then the screen's controls are loaded, the
    ''' list shows the slopers and the style is drafted.
    ''' </summary>
    Friend Sub LoadSloperScreen(ByVal frm As Form, ByVal lst As ImageListBoxControl, ByVal btnSloper As BarButtonItem,
                                ByVal cadPattern As CADControl, ByVal cadFront As CADControl, ByVal cadBack As CADControl)
        gsFormFlag = frm.Name
        gsHelpFlag = frm.Name
        gActiveCAD = cadPattern
        gsDrawFrontCAD = cadFront
        gsDrawBackCAD = cadBack
        lstMainStyles = lst
        tbSloper = btnSloper
        giGarmentType = eFGGarmentType.FitGarment
        udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)

        Dim sStyles() As String = GetSloperStyles(udtGlobal.BodyType)
        lst.Items.Clear()
        For Each sStyle As String In sStyles
            lst.Items.Add(sStyle, 1)
        Next

        If gbLoadStyle = False Then
            udtDefault.GarmentType = giGarmentType
            ResetStructures()
            LoadFitDefaultsRecord(udtDefault.GarmentType)
            LoadDesignDefaultsRecord(udtDefault.GarmentType)
            ' the slopers are fitted at the waist (the reset and the design defaults give 005's Unfitted)
            udtStyle.WaistFit = WaistFitted
            udtStyleText.WaistFit = "Fitted"
            ' no design default and no control of the screen sets the bra's settings: its factory ones
            GetBraFactorySettings(udtSetting.BraHeight, udtSetting.BraCbHeight, udtSetting.BraCfHeight, udtSetting.BraCfWidth, udtSetting.BraUnderarmHeight, udtSetting.BraBand)
            udtStyleText.UStyle = sStyles(0)
        End If
        ' the screen's controls and lists, as OpenPatterns loads them (CAD1-3, rtfSummary ...)
        Select Case frm.Name
            Case "frmMSlopers"
                LoadMSloperControls()
            Case "frmCSlopers"
                LoadCSloperControls()
            Case Else
                LoadWSloperControls()
        End Select
        lst.SelectedIndex = Array.IndexOf(sStyles, udtStyleText.UStyle)

        If udtGlobal.ShowSloper = False Then
            btnSloper.Caption = "Show Overlay"
        Else
            btnSloper.Caption = "Hide Overlay"
        End If

        LoadSloperOptions(lst.Parent)
        UpdateStyle()
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
    End Sub

    ''' <summary>The lists named otherwise than the udtSetting field modCommonComboBoxes shows in them (cmbX shows udtSetting.X).</summary>
    Private ReadOnly SloperListFields As New Dictionary(Of String, String) From {
        {"cmbArmhole", "ArmDropSetting"}, {"cmbBLDartLength", "LBDartLength"}, {"cmbBShoulderDart", "BShoulderDartLength"},
        {"cmbBUDartLength", "UBDartLength"}, {"cmbFLDartLength", "LFDartLength"}, {"cmbFUDartLength", "UFDartLength"},
        {"cmbInseamLength", "PantsFinLength"}, {"cmbSeams", "SeamAll"}}

    ''' <summary>The option groups (optX1, optX2 ...) and the udtStyle field whose value is the button's number.</summary>
    Private ReadOnly SloperOptionFields As New Dictionary(Of String, String) From {
        {"optWaistFit", "WaistFit"}, {"optFWaistDarts", "NumFWaistDarts"}, {"optBWaistDarts", "NumBWaistDarts"},
        {"optLeotardLeg", "LeotardLegStyle"}, {"optBraShape", "BraCupShape"}}

    ''' <summary>The screen's option buttons take their number as Tag, act as one group each and show the style's value.</summary>
    Private Sub LoadSloperOptions(ByVal pnl As Control)
        For Each opt As CheckEdit In pnl.Controls.OfType(Of CheckEdit)()
            Dim sGroup As String = opt.Name.TrimEnd("0123456789".ToCharArray())
            If Not SloperOptionFields.ContainsKey(sGroup) Then Continue For
            opt.Tag = opt.Name.Substring(sGroup.Length)
            opt.Properties.RadioGroupIndex = SloperOptionFields.Keys.ToList().IndexOf(sGroup)
            opt.Checked = CInt(GetType(NewStyle).GetField(SloperOptionFields(sGroup)).GetValue(udtStyle)) = CInt(opt.Tag)
        Next
    End Sub

    ''' <summary>A list picked: the setting it shows takes its value and the sloper is drafted again.</summary>
    Friend Sub SloperListChanged(ByVal cmb As Control)
        If Not IsNumeric(cmb.Text) Then Exit Sub
        If cmb.Name = "cmbLength" Then
            udtSetting.FinLength = CDbl(cmb.Text) / udtGlobal.dUnits - udtMeas.Cb ' it shows Cb + FinLength
        Else
            SetSettingFromCombo(cmb, If(SloperListFields.ContainsKey(cmb.Name), SloperListFields(cmb.Name), Nothing))
        End If
        ' the drafts read Armdrop, which starts from ArmDropSetting (006 adds no bicep drop)
        If cmb.Name = "cmbArmhole" Then udtSetting.Armdrop = udtSetting.ArmDropSetting
        UpdateStyle()
    End Sub

    ''' <summary>An option button or Wild Cut clicked: the style field it stands for takes it and the sloper is drafted again.</summary>
    Friend Sub SloperOptionChanged(ByVal opt As CheckEdit)
        Dim sGroup As String = opt.Name.TrimEnd("0123456789".ToCharArray())
        If opt.Name = "chkWildCut" Then
            udtStyle.WildCut = opt.Checked
        ElseIf sGroup = "optWaistFit" AndAlso opt.Checked AndAlso opt.Name <> "optWaistFit1" AndAlso udtStyleText.UStyle = "Bodysuit" Then
            CType(opt.Parent.Controls("optWaistFit1"), CheckEdit).Checked = True ' the Bodysuit stays Fitted, as at its pick
            Exit Sub
        ElseIf opt.Checked AndAlso SloperOptionFields.ContainsKey(sGroup) Then
            SetStyleFromOption(opt, SloperOptionFields(sGroup))
        Else
            Exit Sub
        End If
        UpdateStyle()
    End Sub

    ''' <summary>An armhole or crotch shape box changed: the setting LoadShapeSettings shows in it takes its value and the sloper is drafted again.</summary>
    Friend Sub SloperShapeChanged(ByVal se As SpinEdit)
        Dim d As Double = Convert.ToDouble(se.Value)
        Select Case se.Name
            Case "seFArmUpDown" : udtSetting.FChestLevel = d
            Case "seFArmLeftRight" : udtSetting.FChestWidth = d
            Case "seBArmUpDown" : udtSetting.BChestLevel = d
            Case "seBArmLeftRight" : udtSetting.BChestWidth = d
            Case "seFPantUpDown" : udtSetting.FCrotchHeight = d
            Case "seFPantLeftRight" : udtSetting.FCrotchWidth = d
            Case "seBPantUpDown" : udtSetting.BCrotchHeight = d
            Case "seBPantLeftRight" : udtSetting.BCrotchWidth = d
        End Select
        UpdateStyle()
    End Sub

    ''' <summary>A Reset button (btnFArmReset ...): its two shape boxes (seFArmUpDown, seFArmLeftRight) go back to 0.</summary>
    Friend Sub SloperShapeReset(ByVal btn As Control)
        Dim sBoxes As String = "se" & btn.Name.Substring(3).Replace("Reset", "")
        For Each se As SpinEdit In btn.Parent.Controls.OfType(Of SpinEdit)().Where(Function(s) s.Name.StartsWith(sBoxes))
            se.Value = 0
        Next
    End Sub

    ''' <summary>A click in the style list drafts the sloper picked.</summary>
    Friend Sub SloperStyleClick(ByVal lst As ImageListBoxControl)
        If lst.SelectedIndex < 0 Then Exit Sub
        Application.DoEvents()
        udtStyleText.UStyle = lst.Text
        ' the knits, drafted with no darts and no waistband piece (the Knit Pants and the Bodysuit's pants are 006's casing
        ' slacks, SlacksFront/SlacksBack): 006's elastic waist, which GetPantDimensions takes no darts from (the Bodysuit's
        ' joins its bodice) and the casings draw; the others the reset's waistband
        udtStyle.LWaist = If({"Bodysuit", "Knit Pants", "Knit Skirt"}.Contains(lst.Text), WaistElastic, modConstants.Waistband)
        ' the Bodysuit is Fitted whatever the Waist Fit: its bodice keeps the waist width, and its pants' elastic waist (which
        ' a looser fit widens toward the hip) so meets it
        If lst.Text = "Bodysuit" Then CType(lst.Parent.Controls("optWaistFit1"), CheckEdit).Checked = True
        UpdateStyle()
        gActiveCAD.DelayZoomAllTool(50)
        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.UStyle
    End Sub

End Module
