''' <summary>
''' The garment screens name their measurement combos and option buttons after the field they set:
''' cmbX sets udtSetting.X (in stored units); optX0, optX1... set udtStyle.X to the button's Tag and
''' udtStyleText.X (where there is one) to its caption. A control named otherwise passes its field (sField).
''' </summary>
Module modStyleControls
    Private Const FIELD_FLAGS As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase

    Friend Sub SetSettingFromCombo(cmb As Control, Optional sField As String = Nothing)
        Dim o As ValueType = udtSetting
        Dim fi As Reflection.FieldInfo = GetType(NewStyleSetting).GetField(If(sField, cmb.Name.Substring(3)), FIELD_FLAGS)
        fi.SetValue(o, Convert.ChangeType(CDbl(cmb.Text) / If(fi.Name.EndsWith("Angle"), 1, udtGlobal.dUnits), fi.FieldType))
        udtSetting = CType(o, NewStyleSetting)
    End Sub

    ''' <returns>The field's name: the group SetStyleOptions takes.</returns>
    Friend Function SetStyleFromOption(opt As DevExpress.XtraEditors.CheckEdit, Optional sField As String = Nothing) As String
        If sField Is Nothing Then sField = opt.Name.Substring(3).TrimEnd("0123456789".ToCharArray())
        Dim o As ValueType = udtStyle
        Dim fi As Reflection.FieldInfo = GetType(NewStyle).GetField(sField, FIELD_FLAGS)
        fi.SetValue(o, Convert.ChangeType(CInt(opt.Tag), fi.FieldType))
        udtStyle = CType(o, NewStyle)
        fi = GetType(NewStyleText).GetField(sField, FIELD_FLAGS)
        If fi IsNot Nothing Then
            o = udtStyleText
            fi.SetValue(o, opt.Text)
            udtStyleText = CType(o, NewStyleText)
        End If
        Return sField
    End Function

    ''' <summary>
    ''' An option button whose name is not its field's (optSlvLength sets SleeveLenOption...): udtStyle's
    ''' sField takes the button's Tag and udtStyleText's its caption; then SetStyleOptions(sGroup).
    ''' </summary>
    Friend Sub SetStyleFieldFromOption(opt As DevExpress.XtraEditors.CheckEdit, sField As String, sGroup As String)
        SetStyleFromOption(opt, sField)
        SetStyleOptions(sGroup)
    End Sub

    ''' <summary>A check box: udtStyle's sField (Boolean) takes its state; then SetStyleOptions(sGroup).</summary>
    Friend Sub SetStyleFieldFromCheck(chk As DevExpress.XtraEditors.CheckEdit, sField As String, sGroup As String)
        Dim o As ValueType = udtStyle
        GetType(NewStyle).GetField(sField).SetValue(o, chk.Checked)
        udtStyle = CType(o, NewStyle)
        SetStyleOptions(sGroup)
    End Sub

    ''' <summary>
    ''' The garment screens' option groups and check boxes named otherwise than their field: the udtStyle field their
    ''' screen's control array is read under (optClosure: UClosureBtns(udtStyle.UClosure)) and the SetStyleOptions group
    ''' whose routine takes it ("" only redrafts). A screen's own (the lower garments' closure and hem) stands under its
    ''' garment type before the name.
    ''' </summary>
    Private ReadOnly StyleFieldsByControl As New Dictionary(Of String, String()) From {
        {"optClosure", {"UClosure", "UClosure"}}, {"optHem", {"HemlineTreatment", "HemTreatment"}}, {"optHemSweep", {"HemlineSweep", "HemSweep"}},
        {"optFTorsoDarts", {"NumFTorsoDarts", "NumFTorsoDarts"}}, {"optBTorsoDarts", {"NumBTorsoDarts", "NumBTorsoDarts"}},
        {"optFWaistDarts", {"NumFWaistDarts", "NumFWaistDarts"}}, {"optBWaistDarts", {"NumBWaistDarts", "NumBWaistDarts"}}, {"optCbBack", {"CbBackStyle", ""}},
        {"optPeplum", {"PeplumStyle", "PeplumStyle"}}, {"optYokeSeam", {"YokeSeam", "YokeSeams"}}, {"optYokeStyle", {"YokeStyle", "YokeSeamStyles"}},
        {"optBodLength", {"ULength", "ULength"}}, {"optCircle", {"CircleType", ""}}, {"optFlounce", {"SkirtFlounce", "SkirtFlounce"}},
        {"optGores", {"NumGores", "SkirtGores"}}, {"optTiers", {"NumTiers", ""}}, {"optSkirtLength", {"SkirtLenOption", "Length"}},
        {"optSheathLength", {"SheathLenOption", "Length"}}, {"optPantLength", {"PantLenOption", "Length"}}, {"optSkirtYoke", {"LYoke", "SkirtYoke"}},
        {"optWrapShape", {"SkirtWrapShape", "SkirtWrapShape"}}, {"optLegCut", {"PantLegStyle", "PantLegStyle"}}, {"optLeotardLegCut", {"LeotardLegStyle", ""}},
        {"optPStyle", {"LStyle", "PantStyle"}}, {"optPantCut", {"CrotchCut", ""}},
        {"optWaist", {"LWaist", "PantWaist"}}, {"optLDarts", {"LDarts", "PantDartStyle"}}, {"optTrain", {"TrainStyle", ""}},
        {"optTrainHem", {"TrainHemline", ""}}, {"6optClosure", {"LClosure", "LClosure"}}, {"6optHem", {"PantsHemline", "HemTreatment"}},
        {"8optClosure", {"LClosure", "LClosure"}}, {"8optWaist", {"LWaist", "SkirtWaist"}}, {"5optHem", {"PantsHemline", "PantHem"}},
        {"chkBKickPleat", {"BKickPleat", "BKickPleat"}}, {"chkFKickPleat", {"FKickPleat", "FKickPleat"}}, {"chkCbBoxPleat", {"CbBoxPleat", "CbPleat"}},
        {"chkCfBoxPleat", {"CFBoxPleat", "CfPleat"}}, {"chkSFPleat", {"SsBoxPleat", "SsPleat"}}, {"chkBYoke", {"BYoke", "BYokes"}},
        {"chkFYoke", {"FYoke", "FYokes"}}, {"chkBeltBack", {"BeltedBack", "BeltBack"}}, {"chkBeltFront", {"BeltedFront", "BeltFront"}},
        {"chkCasing", {"Casing", "Casing"}}, {"chkFWaistPleats", {"FWaistPleats", "FWaistPleats"}}, {"chkBWaistPleats", {"BWaistPleats", ""}},
        {"chkRuching", {"Ruching", ""}}, {"chkShoulderPlacket", {"ShoulderPlacket", ""}},
        {"chkSkort", {"SkortPanel", "Skort"}}, {"chkWildCut", {"WildCut", "WildCut"}},
        {"chkPantGusset", {"PantGusset", ""}}, {"chkBeltLoops", {"BeltLoops", ""}}}

    ''' <summary>A garment screen's option button or check box clicked: sets the style field it stands for and redrafts.</summary>
    Friend Sub SetStyleFromControl(ctl As DevExpress.XtraEditors.CheckEdit)
        Dim sName As String = If(ctl.Name.StartsWith("opt"), ctl.Name.TrimEnd("0123456789".ToCharArray()), ctl.Name)
        Dim sField As String() = Nothing
        If Not StyleFieldsByControl.TryGetValue(giGarmentType & sName, sField) AndAlso Not StyleFieldsByControl.TryGetValue(sName, sField) Then
            SetStyleOptions(SetStyleFromOption(ctl))
        ElseIf sName.StartsWith("chk") Then
            SetStyleFieldFromCheck(ctl, sField(0), sField(1))
        Else
            If sField(0) = "LWaist" Then udtStyleText.LWaistline = ctl.Text ' its caption's field is named otherwise
            SetStyleFieldFromOption(ctl, sField(0), sField(1))
        End If
    End Sub

    ''' <summary>A control added beside a screen's own (the knit options 007's and 013's code drives): named,
    ''' sized and lettered as its sibling and placed below the sibling's group.</summary>
    Friend Function NewKnitOption(ByVal sibling As Control, ByVal sName As String, ByVal iTag As Integer, ByVal sCaption As String, ByVal iRadioGroup As Integer) As DevExpress.XtraEditors.CheckEdit
        Dim opt As DevExpress.XtraEditors.CheckEdit = NewKnitControl(New DevExpress.XtraEditors.CheckEdit, sibling, sName)
        opt.Tag = CStr(iTag)
        opt.Properties.Caption = sCaption
        If iRadioGroup >= 0 Then
            opt.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
            opt.Properties.RadioGroupIndex = iRadioGroup
        End If
        Return opt
    End Function

    Friend Function NewKnitControl(Of T As Control)(ByVal ctl As T, ByVal sibling As Control, ByVal sName As String) As T
        ctl.Name = sName
        ctl.Font = sibling.Font
        ctl.Size = New Size(Math.Max(sibling.Width, 120), If(TypeOf ctl Is DevExpress.XtraEditors.ImageListBoxControl, 120, sibling.Height))
        If sibling.Parent IsNot Nothing Then
            ctl.Location = New Point(sibling.Left, sibling.Parent.Controls.Cast(Of Control).Max(Function(c) c.Bottom) + 3)
            sibling.Parent.Controls.Add(ctl)
        End If
        Return ctl
    End Function
End Module
