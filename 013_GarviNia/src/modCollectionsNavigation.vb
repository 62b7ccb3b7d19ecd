' Routes a style-group or settings-group name from the pattern UI to the handler that refreshes
' the matching options, often branching again on the global garment type in giGarmentType.
' SetCollectionStyleOptions covers style choices and tabs: it sets giComponentFlag for the tab
' groups, calls the handler for the group, then refreshes the summary details for the current
' garment type. EnableCollectionsSettingsByStyle covers combo measurement settings in the same way
' but without the summary step. Both procedures end by calling UpdateCollectionsStyle. This
' happens even for a group name they do not match. They share the globals giGarmentType, udtStyle,
' udtStyleText and gbLoadStyle.
Imports CADEngineCameo.NET

Module modCollectionsNavigation
    '********************************************************************************************
    'Description:  This procedure sets the style options for the selected style group
    '
    'Parameters: Style group
    '
    '   Calls:       EnableCollectionsFrontDartsByStyle
    '                EnableCollectionsBackDartsByStyle
    '                EnableCollectionsSleevesTab
    '                SetCollectionsSleeveStyles
    '                SetCollectionsBackClosureStyles
    '                EnableCollectionsCollarsTab
    '                EnablePocketsTab
    '                SetCollectionsBackDarts
    '                SetCollectionsFrontDarts
    '                SetCollectionsFrontClosureStyles
    '                SetCollectionsHemSweepOptions
    '                CollectionsSetHemTreatmentOptions
    '                SetSkirtLengthOptions
    '                SetSheathLengthOptions
    '                SetCollectionsWaistFitOptions
    '
    '   Modified:    12/30/2015
    '********************************************************************************************
    Friend Sub SetCollectionStyleOptions(sStyleGroup As String)

        ' A group name with no matching Case runs no handler but still reaches the summary refresh
        ' and UpdateCollectionsStyle below.
        Select Case sStyleGroup
            Case "Style"
                ' The shoulder-length reset is flagged only when the user picks a style. While a
                ' saved style is loading (gbLoadStyle True), the loaded values are left alone.
                If gbLoadStyle = False Then
                    gbResetShoulderLength = True
                End If
                ' Garment types other than these four skip the style reset.
                Select Case giGarmentType
                    Case ePMB05
                        Call ResetPMB05Styles()
                    Case ePMB06
                        Call ResetPMB06Styles()
                    Case ePMB07
                        Call ResetPMB07Styles()
                    Case ePMB08
                        Call ResetPMB08Styles()
                End Select
                ' The style name is copied from the selected text only outside a load, so a loaded
                ' style keeps its stored name.
                If gbLoadStyle = False Then
                    udtStyle.StyleName = udtStyleText.UStyle
                End If
            Case "DartsTab"
                Select Case giGarmentType
                    ' ePMB06 has no dart handler here, so for that type this tab only triggers the
                    ' summary and update.
                    Case ePMB05, ePMB07
                        EnableCollectionsFrontDartsByStyle()
                        EnableCollectionsBackDartsByStyle()
                    Case ePMB08
                        EnablePMB08FrontDartsByStyle()
                        EnablePMB08BackDartsByStyle()
                End Select
            Case "SleeveTab"
                ' Each tab group sets giComponentFlag first: sleeves 3, collars 2, pockets 4, and
                ' details and settings 1. Other groups leave it unchanged.
                giComponentFlag = 3
                ' The tab is enabled before its sleeve style list is set.
                EnableCollectionsSleevesTab()
                SetCollectionsSleeveStyles()
            Case "CollarTab"
                giComponentFlag = 2
                EnableCollectionsCollarsTab()
            Case "PocketTab"
                giComponentFlag = 4
                EnablePocketsTab()
            Case "DetailsTab"
                giComponentFlag = 1
                Select Case giGarmentType
                    Case ePMB08
                        EnableSariWaistStyles()
                End Select
            Case "SettingsTab"
                giComponentFlag = 1
            Case "BDarts"
                SetCollectionsBackDarts()
            Case "BodiceStyle"
                Select Case giGarmentType
                    Case ePMB05
                        EnablePMB05ArmShapeByStyle()
                    Case ePMB07
                        EnablePMB07ArmShapeByStyle()
                End Select
            Case "BClosure"
                SetCollectionsBackClosureStyles()
            Case "BNeck"
                SetCollectionsBackNeckStyles()
            Case "BeltFront"
                SetCollectionsBeltStyles()
            ' BWaistStyle has no handler of its own. It only gets the shared summary refresh and
            ' update.
            Case "BWaistStyle"
            Case "CollarStyle"
                Select Case giGarmentType
                    Case ePMB05, ePMB07
                        SetCollectionsCollarStyles()
                    Case ePMB08
                        SetPMB08CollarStyles()
                End Select
            Case "DressSkirt"
                Select Case giGarmentType
                    Case ePMB08
                        EnablePMB08SkirtStyleSettings()
                    ' Every type other than ePMB08, including ePMB06, falls back to the PMB05
                    ' skirt settings.
                    Case Else
                        EnablePMB05SkirtStyleSettings()
                End Select
            Case "UClosure"
                SetCollectionsFrontClosureStyles()
            Case "FDarts"
                SetCollectionsFrontDarts()
            Case "FNeck"
                SetCollectionsFrontNeckStyles()
            Case "HemSweep"
                Select Case giGarmentType
                    ' ePMB06 uses its own hem sweep options. Any type not listed gets no hem sweep
                    ' refresh.
                    Case ePMB06
                        SetPMB06HemSweepOptions()
                    Case ePMB05, ePMB07, ePMB08
                        SetCollectionsHemSweepOptions()
                End Select
            Case "HemTreatment"
                CollectionsSetHemTreatmentOptions()
            Case "InsetPanel"
                EnablePanelStyleOptions()
            Case "Length"
                Select Case giGarmentType
                    Case ePMB08
                        ' For ePMB08 the length handler depends on the chosen style name. Any of
                        ' the listed pants names matches the first Case, whose body is empty, so
                        ' no length options are refreshed for them. "Anarkali" or "Lehenga Skirt"
                        ' gets skirt lengths, and any other name falls to sheath lengths.
                        Select Case udtStyleText.UStyle
                            Case "Dhoti Pants", "Patiyala Salwaar Pants", "Churidaar Pants", "Harem Pants", "Afghan Pants" _
                           , "Leggings", "Tulip Pants", "Patiala Pants", "Yoked Harem Pants", "Slim Harem Pants", "Pegged Harem Pants" _
                           , "Salwaar Pants", "Wrap Over Pants"

                            Case "Anarkali", "Lehenga Skirt"
                                SetSkirtLengthOptions()
                            Case Else
                                SetSheathLengthOptions()
                        End Select
                    ' ePMB05 and ePMB07 always use sheath lengths, while ePMB06 uses skirt
                    ' lengths.
                    Case ePMB05, ePMB07
                        SetSheathLengthOptions()

                    Case ePMB06
                        SetSkirtLengthOptions()
                End Select
            Case "LPocket"
                EnableLowerPockets()
            Case "SkirtWaist"
                SetPMB06WaistlineOptions()
            Case "SleeveHemShape"
                SetCollectionsSleeveHemShape()
            Case "SleeveCuffs"
                SetSleeveCuffStyles()
            Case "SleeveLength"
                SetCollectionsSleeveLengthOptions()
            Case "SleeveStyle"
                SetCollectionsSleeveStyles()
            Case "SleeveSeam"
                SetCollectionsSleeveUnderarmStyles()
            Case "SleeveTreatment"
                SetCollectionsSleeveTreatments()
            Case "ULength"
                SetPMB05DressBodiceLengthOptions()
            Case "WaistFit"
                ' Waist fit options are refreshed only for ePMB05 and ePMB07. The other types
                ' ignore this group.
                Select Case giGarmentType
                    Case ePMB05, ePMB07
                        SetCollectionsWaistFitOptions()
                End Select
        End Select
        ' The summary refresh runs after every group. ePMB07 shares the ePMB05 summary, and
        ' unlisted types get none.
        Select Case giGarmentType
            Case ePMB05, ePMB07
                Call SetPMB05SummaryDetails()
            Case ePMB06
                Call SetPMB06SummaryDetails()
            Case ePMB08
                Call SetPMB08SummaryDetails()
        End Select
        ' Runs last, after the options and summary above have been updated.
        Call UpdateCollectionsStyle()

    End Sub
    '********************************************************************************************
    'Description:  This procedure updates the combo settings for the selected style group
    '
    'Parameters: Style group
    '
    '   Modified:    12/30/2015
    '********************************************************************************************
    Friend Sub EnableCollectionsSettingsByStyle(sStyleGroup As String)

        ' CbDrop, CfDrop, RuffleWidth and SsDrop have empty Cases. For them only
        ' UpdateCollectionsStyle runs.
        Select Case sStyleGroup
            Case "CbDrop"
            Case "CfDrop"
            Case "CbExtension"
                SetCollectionsComboCbExtension()
            Case "CfExtension"
                SetCollectionsComboCfExtension()
            Case "FNeckDepth"
                ' The notch depth is adjusted only when the front neckline code is 11 or 12. Any
                ' other neckline value leaves it unchanged.
                Select Case udtStyle.FNeckline
                    Case 11, 12
                        ChangeNotchDepth()
                End Select
            Case "FlapSize"
                SetCollectionsComboFlapSize()
            Case "Flare"
                SetCollectionsComboFlare()
            Case "FlareDepth"
                SetCollectionsComboFlareDepth()
            Case "HipDepth"
                SetCollectionsComboHipDepth()
            Case "ComboLength"
                SetComboGarmentLength()
            Case "LYokeDepth"
                SetCollectionsComboLYokeDepth()
            Case "NeckPoint"
                SetCollectionsComboNeckPoint()
            Case "NeckSplit"
                SetCollectionsComboNeckSplit()
            Case "NeckWidth"
                SetCollectionsComboNeckWidth()
            Case "PantYokeDepth"
                SetCollectionsComboPantsYokeDepth()
            Case "PktSize"
                SetCollectionsComboPocketSize()
            Case "RaiseWaist"
                SetCollectionsComboRaiseWaist()
            Case "RuffleWidth"
            Case "Seams"
                SetCollectionsComboSeamAllowance()
            Case "ShoulderHeight"
                SetCollectionsComboShoulderHeight()
            Case "ShoulderLength"
                SetCollectionsComboShoulderLength()
            Case "ShoulderPoint"
                SetCollectionsComboShoulderPoint()
            Case "SleeveLength"
                SetCollectionsComboSleeveLength()
            Case "SsDrop"
            Case "StretchType"
                ' For ePMB06 the waist darts are enabled first. The stretch reduction is then
                ' recalculated before DrawWomenKnits, so the redraw follows the reduction step.
                If giGarmentType = ePMB06 Then EnablePMB06WaistDartsByStyle()
                GetStretchReduction()
                DrawWomenKnits()
        End Select
        ' Unlike SetCollectionStyleOptions, no summary details are refreshed here before the style
        ' update.
        Call UpdateCollectionsStyle()
    End Sub

End Module
