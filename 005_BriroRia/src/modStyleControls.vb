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
        fi.SetValue(o, Convert.ChangeType(CDbl(cmb.Text) / udtGlobal.dUnits, fi.FieldType))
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

    ''' <summary>A control added beside a screen's own (the knit options 007's and 013's code drives): named,
    ''' sized as its sibling and placed below the sibling's group.</summary>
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
        ctl.Size = New Size(Math.Max(sibling.Width, 120), If(TypeOf ctl Is DevExpress.XtraEditors.ImageListBoxControl, 120, sibling.Height))
        If sibling.Parent IsNot Nothing Then
            ctl.Location = New Point(sibling.Left, sibling.Parent.Controls.Cast(Of Control).Max(Function(c) c.Bottom) + 3)
            sibling.Parent.Controls.Add(ctl)
        End If
        Return ctl
    End Function
End Module
