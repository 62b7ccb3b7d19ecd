''' <summary>
''' The garment screens name their measurement combos and option buttons after the field they set:
''' cmbX sets udtSetting.X (in stored units); optX0, optX1... set udtStyle.X to the button's Tag and
''' udtStyleText.X (where there is one) to its caption.
''' </summary>
Module modStyleControls
    Private Const FIELD_FLAGS As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase

    Friend Sub SetSettingFromCombo(cmb As Control)
        Dim o As ValueType = udtSetting
        Dim fi As Reflection.FieldInfo = GetType(NewStyleSetting).GetField(cmb.Name.Substring(3), FIELD_FLAGS)
        fi.SetValue(o, Convert.ChangeType(CDbl(cmb.Text) / udtGlobal.dUnits, fi.FieldType))
        udtSetting = CType(o, NewStyleSetting)
    End Sub

    ''' <returns>The field's name: the group SetStyleOptions takes.</returns>
    Friend Function SetStyleFromOption(opt As DevExpress.XtraEditors.CheckEdit) As String
        Dim sField As String = opt.Name.Substring(3).TrimEnd("0123456789".ToCharArray())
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
End Module
