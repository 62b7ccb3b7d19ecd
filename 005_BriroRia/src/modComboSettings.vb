' Keeps the form's combo boxes and the shared udtSetting values in line after a style or
' measurement choice changes. Values are held in udtSetting in base units and shown in the combos
' multiplied by udtGlobal.dUnits. Flare depth is clamped against fin length. Shawl type and notch
' shape decide which notch controls are enabled. The centre front and centre back extension
' switches either zero their setting or restore the udtDefault value, depending on gbLoadStyle.
Option Explicit On
Imports BriroRia.modGlobalControls
Imports BriroRia.modStructures
Imports BriroRia.modDefaultsStructures
Imports BriroRia.modUtilties
Imports BriroRia.modLIBGlobals
Imports BriroRia.modChangeSettings
Imports BriroRia.modDartsNavigation
Imports BriroRia.modErrorCodes
Imports BriroRia.modChangeMeasurements


Module modComboSettings
    Dim sMsg As String

    'SET MEASUREMENT COMBO CHANGES

    Friend Sub SetComboFlareDepth()
        ' The limit is FinLength minus 3: with FinLength 20, a FlareDepth of 19 is reset to 17,
        ' and with dUnits 2.54 the combo shows CInt(43.18), which is 43.
        If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
            sMsg = "Flare depth cannot be lower than skirt length."
            CustomBox(sMsg, 1)

            udtSetting.FlareDepth = udtSetting.FinLength - 3
            cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
        End If
    End Sub

    ''' <summary>
    ''' Only type 3 enables the three notch buttons; types 2 and 3 enable both notch combos; any
    ''' value other than 1 to 4 leaves every control as it was.
    ''' </summary>
    Friend Sub SetComboShawlCollarSettings()
        Select Case udtStyle.ShawlType
            Case 1
                CollarShawlNotchBtns(1).Enabled = False
                CollarShawlNotchBtns(2).Enabled = False
                CollarShawlNotchBtns(3).Enabled = False
                cmbNotchWidth.Enabled = False
                cmbNotchDepth.Enabled = False
            Case 2
                CollarShawlNotchBtns(1).Enabled = False
                CollarShawlNotchBtns(2).Enabled = False
                CollarShawlNotchBtns(3).Enabled = False
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
                ' This runs only after the notch combos have been enabled.
                ChangeNotchDepth()
            Case 3
                CollarShawlNotchBtns(1).Enabled = True
                CollarShawlNotchBtns(2).Enabled = True
                CollarShawlNotchBtns(3).Enabled = True
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
                ChangeNotchDepth()
            Case 4
                CollarShawlNotchBtns(1).Enabled = False
                CollarShawlNotchBtns(2).Enabled = False
                CollarShawlNotchBtns(3).Enabled = False
                cmbNotchWidth.Enabled = False
                cmbNotchDepth.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Shapes 1, 2 and 3 all enable both combos; any other shape changes nothing.
    ''' </summary>
    Friend Sub SetComboShawlNotchTypeSettings()
        Select Case udtStyle.NotchShape
            Case 1
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
            Case 2
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
            Case 3
                cmbNotchWidth.Enabled = True
                cmbNotchDepth.Enabled = True
        End Select
    End Sub

    Friend Sub EnableCfExtension(ByVal bEnabled As Boolean)
        cmbCfExtension.Enabled = bEnabled
        ' The Else branch also runs when disabling during a style load, so the default value is
        ' restored even though the combo stays disabled.
        If bEnabled = False And gbLoadStyle = False Then
            cmbCfExtension.Text = "0"
            udtSetting.CfExtension = 0
        Else
            cmbCfExtension.Text = RoundNum(udtDefault.CfExtension * udtGlobal.dUnits).ToString
            udtSetting.CfExtension = udtDefault.CfExtension
        End If
    End Sub

    Friend Sub EnableCbExtension(ByVal bEnabled As Boolean)
        cmbCbExtension.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            cmbCbExtension.Text = "0"
            udtSetting.CbExtension = 0
        Else
            cmbCbExtension.Text = RoundNum(udtDefault.CbExtension * udtGlobal.dUnits).ToString
            udtSetting.CbExtension = udtDefault.CbExtension
        End If
    End Sub

End Module
