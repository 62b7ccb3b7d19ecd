' The collection designers' settings from their combo boxes: modCollectionsControlArrays points the
' shared combo-box globals (cmbShoulderLength, cmbPocketWidth ...) at the collection form's boxes, so
' each setting is read by the garment forms' routine of modComboSettings.
Module modCollectionsComboSettings

    Friend Sub SetCollectionsComboShoulderLength()
        If giGarmentType <> 14 Then SetComboShoulderLength() : Return
        ' The historic designer has no dart buttons: the routine makes its style settings (armhole, sleeve, darts)
        ' with buttons of no screen in the dart arrays, and the arrays then hold again what the last screen left.
        Dim bBtns() As CheckEdit = UBDartBtns, fBtns() As CheckEdit = UFDartBtns
        UBDartBtns = bBtns.Select(Function(b) New CheckEdit).ToArray() : UFDartBtns = fBtns.Select(Function(b) New CheckEdit).ToArray()
        SetComboShoulderLength()
        UBDartBtns = bBtns : UFDartBtns = fBtns
    End Sub

    Friend Sub SetCollectionsComboPocketSize()
        SetComboPocketSize()
    End Sub

    Friend Sub SetCollectionsComboFlapSize()
        SetComboFlapSize()
    End Sub

    Friend Sub SetCollectionsComboShoulderPoint()
        SetComboShoulderPoint()
    End Sub

    Friend Sub SetCollectionsComboNeckSplit()
        SetComboNeckSplit()
    End Sub

    Friend Sub SetCollectionsComboNeckPoint()
        SetComboNeckPoint()
    End Sub

    Friend Sub SetCollectionsComboSleeveLength()
        SetComboSleeveLength()
    End Sub

    Friend Sub SetCollectionsComboShoulderHeight()
        SetComboShoulderHeight()
    End Sub

    Friend Sub SetCollectionsComboSeamAllowance()
        SetComboSeamAllowance()
    End Sub

    Friend Sub SetCollectionsComboRaiseWaist()
        SetComboRaiseWaist()
    End Sub

    Friend Sub SetCollectionsComboPantsYokeDepth()
        SetComboPantsYokeDepth()
    End Sub

    Friend Sub SetCollectionsComboNeckWidth()
        SetComboNeckWidth()
    End Sub

    Friend Sub SetCollectionsComboLYokeDepth()
        SetComboLYokeDepth()
    End Sub

    Friend Sub SetCollectionsComboHipDepth()
        SetComboHipDepth()
    End Sub

    Friend Sub SetCollectionsComboFlareDepth()
        SetComboFlareDepth()
    End Sub

    Friend Sub SetCollectionsComboFlare()
        SetComboFlare()
    End Sub

    Friend Sub SetCollectionsComboCfExtension()
        SetComboCfExtension()
    End Sub

    Friend Sub SetCollectionsComboCbExtension()
        SetComboCbExtension()
    End Sub

    Friend Sub ResetCollectionsNeckPoint(ByVal bEnabled As Boolean)
        ResetNeckPoint(bEnabled)
    End Sub

    Friend Sub ResetCollectionsWaistDropCombos(ByVal dCfDrop As Double, ByVal dCbDrop As Double, ByVal dSsDrop As Double)
        ResetWaistDropCombos(dCfDrop, dCbDrop, dSsDrop)
    End Sub

End Module
