' Sets which style, accessory and fitting-sloper controls are enabled for the current garment type
' (giGarmentType) and style name (udtStyleText.UStyle), and writes default values into the shared
' structures udtStyle, udtStyleText, udtSetting and udtAccess. ResetStyles runs the shared enable
' steps and then the per-type ones, skipping any group whose gbSet flag is already True.
' EnableAccessories and EnableAccessoriesForSummary map the same accessory names to the same
' measurement flags: the first also enables and fills the combo boxes, and the second only sets
' the flags. ResetSloperStyles writes default values for the four fitting styles, and
' EnableSloperControls enables the controls that fit them. Where gbLoadStyle is False,
' ResetStyleName(True) runs first so that the per-style values are applied on top of group
' defaults.
Option Explicit On

Friend Module modEnableGarmentTypes
    ' ***********************************************************************************************************
    ' modEnableGarmentTypes.vb - Enables structures and settings based on garment type
    ' ***********************************************************************************************************
    Friend Sub ResetStyles()
        ' ******************************************************************************************
        ' Sub ResetStyles - Steps through Original Styles and enables all button groups
        ' ******************************************************************************************
        '   Generates:  Enabled styles for checked buttons in original style
        '   Modules required:   None

        Try
            ' Garment type 12 skips EnableUpperStyleSettings, and every other type value,
            ' including ones not handled further down, calls it.
            Select Case giGarmentType
                Case 12
                    'Nothing to enable
                Case Else
                    AllFormSettings.EnableUpperStyleSettings()
            End Select
            ' ChangeFinishedLength(1) runs only when no style is being loaded and gbLengthChanged
            ' is set, and only for types 2 and 4. For example, type 3 with a changed length does
            ' nothing here. These two checks run before EnableInitialStyleSettings.
            If Not gbLoadStyle And gbLengthChanged And giGarmentType = 2 Then ChangeFinishedLength(1)
            If Not gbLoadStyle And gbLengthChanged And giGarmentType = 4 Then ChangeFinishedLength(1)
            ' This runs for every garment type, after the upper-style step and before any of the
            ' per-type steps below.
            AllFormSettings.EnableInitialStyleSettings()
            Select Case giGarmentType
                ' Types 2 through 5 inclusive share this block. The gbSet flags let one group keep
                ' its state: a True flag skips only that group's by-style call, and the rest still
                ' run.
                Case 2 To 5
                    SetComboShoulderLength()
                    'Load Front Neckline Listbox with Components
                    LoadFrontNecklinesListBox()
                    udtStyle.ArmholeType = udtStyle.ArmholeType
                    ' Darts, necklines and closures are each checked separately for front and
                    ' back. For example, gbSetFrontDarts True with gbSetBackDarts False re-enables
                    ' only the back darts by style.
                    If Not gbSetFrontDarts Then
                        EnableFrontDartsByStyle()
                    End If
                    If Not gbSetBackDarts Then
                        EnableBackDartsByStyle()
                    End If
                    If Not gbSetFrontNeck Then
                        EnableFrontNecklinesByStyle()
                    End If
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If
                    If Not gbSetFrontClosure Then
                        EnableFrontClosuresByStyle()
                    End If
                    If Not gbSetBackClosure Then
                        EnableBackClosuresByStyle()
                    End If
                    ' EnableYokes(False) always runs just before EnableYokesByStyle, so the
                    ' by-style call always acts after that general yoke call.
                    AllFormSettings.EnableShoulderPlacket()
                    AllFormSettings.EnableYokes(False)
                    EnableYokesByStyle()
                    EnableArmShapeByStyle()
                    EnableWaistCasingByStyle()
                    EnableWaistFitByStyle() 'Enables waist fit by closure choice
                    ' Type 5 skips hem sweep, hem shape, hemline treatment and center extension.
                    ' Types 2 to 4 always get hem sweep and center extension, and get hem shape
                    ' and hemline treatment only while gbSetHemShape and gbSetHemTreatment are
                    ' False.
                    If Not giGarmentType = 5 Then
                        EnableHemSweepByStyle()
                    End If
                    If Not (giGarmentType = 5) And Not (gbSetHemShape) Then
                        EnableHemShapeByStyle()
                    End If
                    If Not (giGarmentType = 5) And Not (gbSetHemTreatment) Then
                        EnableHemlineTreatmentByStyle()
                    End If
                    If Not giGarmentType = 5 Then
                        EnableCenterExtensionByStyle()
                    End If
            End Select
            ' Pleats are enabled by style only for types 2 and 4.
            Select Case giGarmentType
                Case 2, 4
                    EnablePleatsByStyle()
            End Select
            ' Center back shape is enabled only for type 4, and only when no style is being
            ' loaded. Unlike the block above, this call has no gbSet flag to skip it.
            If Not gbLoadStyle And giGarmentType = 4 Then
                EnableCenterBackShapeByStyle()
            End If
            ' Dress waist lengths are enabled by style for types 3 and 5 only.
            Select Case giGarmentType
                Case 3, 5
                    EnableDressWaistLengthsByStyle()
            End Select
            ' For type 3, EnableCircleSkirts(False) always runs first. The skirt wrap shape is
            ' then enabled only when LClosure is 2, and any other closure value, 0 included,
            ' disables it.
            If giGarmentType = 3 Then
                EnableCircleSkirts(False)
                If udtStyle.LClosure = 2 Then
                    AllFormSettings.EnableSkirtWrapShape(True)
                Else
                    AllFormSettings.EnableSkirtWrapShape(False)
                End If
            End If
            Select Case giGarmentType
                Case 4

                    ' For type 4 the peplum styles are switched off unless UStyle is exactly
                    ' "Peplum". When it is "Peplum", no call is made here, so the peplum controls
                    ' keep whatever state earlier steps left them in.
                    If Not (udtStyleText.UStyle = "Peplum") Then
                        AllFormSettings.EnablePeplumStyles(False)
                    End If
                Case 12
                    Select Case udtStyleText.UStyle
                        ' Tankini and Bikini turn the panty styles on and shut bodice button 4 and
                        ' leg cut button 5. A selection that sits on a now-disabled button is
                        ' moved to button 1 before anything else is changed.
                        Case "Tankini", "Bikini"
                            AllFormSettings.EnablePantyStyles(True)
                            BodiceStyleBtns(4).Enabled = False
                            LeotardLegCutBtns(5).Enabled = False
                            ' The number, its text and the checked button are changed together so
                            ' that all three agree. For example, LeotardLegStyle 5 becomes 1 with
                            ' "Hip Cut", and LeotardLegCutBtns(1) is checked.
                            If udtStyle.LeotardLegStyle = 5 Then
                                udtStyle.LeotardLegStyle = 1
                                udtStyleText.LeotardLegStyle = "Hip Cut"
                                LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                            End If
                            ' The same fallback applies to the bodice: BodiceStyle 4 becomes 1
                            ' with "Tank", and BodiceStyleBtns(1) is checked. Any other bodice
                            ' value is left as it is.
                            If udtStyle.BodiceStyle = 4 Then
                                udtStyle.BodiceStyle = 1
                                udtStyleText.BodiceStyle = "Tank"
                                BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                            End If
                            ' Upper front dart buttons 1 to 3 are disabled, and Styleline is then
                            ' forced to 1 ("None") every time. This reset is unconditional, unlike
                            ' the two checks above, so any earlier styleline choice is lost for
                            ' these two styles.
                            UFDartBtns(1).Enabled = False
                            UFDartBtns(2).Enabled = False
                            UFDartBtns(3).Enabled = False
                            udtStyle.Styleline = 1
                            udtStyleText.Styleline = "None"
                            UFDartBtns(udtStyle.Styleline).Checked = True
                        ' Other type 12 styles re-enable the same buttons but leave the
                        ' current selections as they are, except leg cut 5: the Princess
                        ' Maillot drafts a princess front (DrawSwimwear), which keeps it shut,
                        ' and a 5 selected there falls back to 1 as above.
                        Case Else
                            AllFormSettings.EnablePantyStyles(False)
                            BodiceStyleBtns(4).Enabled = True
                            LeotardLegCutBtns(5).Enabled = udtStyleText.UStyle <> "Princess Maillot"
                            If udtStyle.LeotardLegStyle = 5 AndAlso udtStyleText.UStyle = "Princess Maillot" Then
                                udtStyle.LeotardLegStyle = 1
                                udtStyleText.LeotardLegStyle = "Hip Cut"
                                LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                            End If
                            UFDartBtns(1).Enabled = True
                            UFDartBtns(2).Enabled = True
                            UFDartBtns(3).Enabled = True
                    End Select
            End Select
            ' For type 5, only "Leotard" and "Skirted Leotard" enable crotch width and the leotard
            ' leg style. Those two and "Bodysuit" set CbBackStyle to 2, and every other type 5
            ' style sets it to 1.
            If giGarmentType = 5 Then
                Select Case udtStyleText.UStyle
                    Case "Leotard", "Skirted Leotard"
                        cmbCrotchWidth.Enabled = True
                        udtStyle.CbBackStyle = 2
                        AllFormSettings.EnableLeotardLegStyle(True)
                    Case "Bodysuit"
                        cmbCrotchWidth.Enabled = False
                        udtStyle.CbBackStyle = 2
                        AllFormSettings.EnableLeotardLegStyle(False)
                    Case Else
                        cmbCrotchWidth.Enabled = False
                        udtStyle.CbBackStyle = 1
                        AllFormSettings.EnableLeotardLegStyle(False)
                End Select
            End If
        Catch Ex As Exception
            ' Any exception is reported with this method's own name and then swallowed. Steps
            ' after the failing call do not run, but changes made before it stay in place.
            Dim s As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, Ex)
        End Try
    End Sub

    ''' <summary>
    ''' The eight accessory measurement controls are set up for the current accessory style, and
    ''' their final enabled states are then copied into the udtAccess flags. When gbLoadStyle is
    ''' True, no reset is done, and the udtAccess values already held are the ones displayed.
    ''' </summary>
    Friend Sub EnableAccessories()
        ' ******************************************************************************************
        ' Sub EnableAccessories - disables sewing pieces dwg parameters and increases zoom area
        ' ******************************************************************************************
        '   Generates: None
        '   Modules required:   None
        'IF A NEW SHAPE GETS CREATED OR LOADED FROM A STYLE FILE, INITIALIZE SETTINGS
        If Not gbLoadStyle Then
            ' ResetStyleName(True) runs before AccessoriesFactorySettings, so the
            ' accessory-specific defaults are written over the group defaults and not the other
            ' way round.
            ResetStyleName(True) 'RESETS STYLE AND SETTING STRUCTURES TO PATTERN SET DEFAULTS
            AccessoriesFactorySettings() 'RESETS GENERAL STRUCTER SPECIFIC DEFAULTS AS IDENTIFIED BY ACCESSORY STYLE
        End If

        ''POPULATE TEXT BOXES
        cmbALength.Enabled = False
        ' Every control starts disabled, and each case below enables only the measurements its
        ' style uses. A style name that matches no case leaves all of them disabled, and all
        ' udtAccess flags end up False. No case enables cmbOpenHeight or cmbOpenWidth.
        cmbAWidth.Enabled = False
        cmbADepth.Enabled = False
        cmbAHeight.Enabled = False
        cmbADiameter.Enabled = False
        cmbACircum.Enabled = False
        cmbOpenHeight.Enabled = False
        cmbOpenWidth.Enabled = False

        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                cmbACircum.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Enabled = True
                ' Each displayed value is the stored measurement times udtGlobal.dUnits, rounded
                ' by CInt to a whole number. For example, 22 × 2.54 = 55.88 shows as "56". CInt
                ' rounds halves to even, so 2.5 shows as "2", and any fraction is dropped from the
                ' text.
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
            Case "Bonnet"
                cmbADepth.Enabled = True
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Winter Hat"
                cmbACircum.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Bow Tie"
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Tied Bow Tie"
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Cummerbund"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
            Case "Booties"
                cmbALength.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
            Case "Scalloped Purse"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Bow Top Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Ruffle Tie"
                cmbAWidth.Enabled = True
                cmbACircum.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            ' Several styles share one case when they use the same measurements. Adding a style
            ' name here also means adding it to EnableAccessoriesForSummary, or the summary flags
            ' will differ.
            Case "Hand Warmer", "Tiered Scallops Purse", "Muff Reticule", "Clam Shell Purse"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Gadget Case", "Scalloped Clutch", "Gathered Clutch"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
            Case "Bottle Carrier", "Barrel Purse"
                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

            Case "Locker Caddy"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Bib"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbACircum.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Diaper Stacker"
                cmbAHeight.Enabled = True
                cmbADepth.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Disposal Cover"
                cmbAHeight.Enabled = True
                cmbADiameter.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString

            Case "Changing Pad"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Car Seat Cover"
                cmbADepth.Enabled = True
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbADiameter.Enabled = True
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADiameter.Text = CInt(udtAccess.Diameter * udtGlobal.dUnits).ToString


            Case "Portable High Chair"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Diaper/Diaper Cover"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
            Case "Diaper Bag"
                cmbAHeight.Enabled = True
                cmbADepth.Enabled = True
                cmbAWidth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

        End Select
        'DISPLAY LENGTH AND WIDTH BASED ON FACTORY DEFAULTS, OPENING, AND UNITS STRUCTURE



        udtAccess.bCircum = cmbACircum.Enabled
        ' These flags, with bCircum just above, take the final Enabled state of each control, so
        ' they match what EnableAccessoriesForSummary sets for the same style name. bOpenHeight
        ' and bOpenWidth always end up False here.
        udtAccess.bDepth = cmbADepth.Enabled
        udtAccess.bDiameter = cmbADiameter.Enabled
        udtAccess.bHeight = cmbAHeight.Enabled
        udtAccess.bLength = cmbALength.Enabled
        udtAccess.bOpenHeight = cmbOpenHeight.Enabled
        udtAccess.bOpenWidth = cmbOpenWidth.Enabled
        udtAccess.bWidth = cmbAWidth.Enabled

    End Sub
    ''' <summary>
    ''' The same udtAccess flags as EnableAccessories are set for the summary form, but no controls
    ''' are touched, no text is written and ResetStyleName is not called, so the stored measurements
    ''' are left unchanged.
    ''' </summary>
    Friend Sub EnableAccessoriesForSummary()
        ' ******************************************************************************************
        ' DETERMINES ACCESSORY MEASUREMENTS FOR DISPLAY ON SUMMARY FORM
        ' ******************************************************************************************
        'Default All components to False (not visible when calling Summary form)
        udtAccess.bLength = False
        udtAccess.bWidth = False
        udtAccess.bDepth = False
        udtAccess.bHeight = False
        udtAccess.bDiameter = False
        udtAccess.bCircum = False
        udtAccess.bOpenHeight = False
        udtAccess.bOpenWidth = False
        ' The per-style flag sets mirror the cases in EnableAccessories one for one. An unmatched
        ' style name keeps all eight flags False, and no case sets bOpenHeight or bOpenWidth to
        ' True.
        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                udtAccess.bCircum = True
                udtAccess.bDepth = True
                udtAccess.bHeight = True
            Case "Bonnet"
                udtAccess.bDepth = True
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Winter Hat"
                udtAccess.bCircum = True
                udtAccess.bDepth = True
            Case "Bow Tie"
                udtAccess.bWidth = True
            Case "Tied Bow Tie"
                udtAccess.bWidth = True
            Case "Cummerbund"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Booties"
                udtAccess.bLength = True
            Case "Scalloped Purse"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Bow Top Bag"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Ruffle Tie"
                udtAccess.bWidth = True
                udtAccess.bCircum = True
            Case "Hand Warmer", "Tiered Scallops Purse", "Muff Reticule", "Clam Shell Purse"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Gadget Case", "Scalloped Clutch", "Gathered Clutch"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
            Case "Bottle Carrier", "Barrel Purse"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
            Case "Locker Caddy"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Bib"
                udtAccess.bLength = True
                udtAccess.bWidth = True
                udtAccess.bCircum = True
            Case "Diaper Stacker"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
                udtAccess.bWidth = True
            Case "Disposal Cover"
                udtAccess.bHeight = True
                udtAccess.bDiameter = True
            Case "Changing Pad"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Car Seat Cover"
                udtAccess.bDepth = True
                udtAccess.bLength = True
                udtAccess.bWidth = True
                udtAccess.bDiameter = True
            Case "Portable High Chair"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Diaper/Diaper Cover"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Diaper Bag"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
                udtAccess.bWidth = True
        End Select
    End Sub


    ''' <summary>
    ''' Controls are enabled for one of the four fitting slopers, chosen by the exact style name.
    ''' Crotch width is disabled and both extension settings are reset to 0 on every call, before
    ''' the style is checked, so this reset also happens for an unmatched name, which leaves every
    ''' other control as it was.
    ''' </summary>
    Friend Sub EnableSloperControls()
        'START EACH TIME WITH LENGTH OPTION SET TO DEFAULT AND ALL OPTIONS AVAILABLE

        cmbCrotchWidth.Enabled = False
        udtSetting.CfExtension = 0 ' Default
        udtSetting.CbExtension = 0  ' Default
        Select Case udtStyleText.UStyle

            ' The top sloper enables the neck, shoulder, side arm point, armhole and chest ease
            ' controls, and enables arm shape. The waist dart controls and every lower-body
            ' control, crotch shape included, are turned off.
            Case "Fitting Top" ' Style name for bodice Sloper, translated to German in appropriate language file
                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)
                AllFormSettings.EnableArmShape(True)
                AllFormSettings.EnableCrotchShape(False)
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbShoulderLength.Enabled = True
                cmbShoulderHeight.Enabled = True
                cmbSideArmPoint.Enabled = True
                cmbArmhole.Enabled = True
                cmbChestEase.Enabled = True
                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False

                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbHipDepth.Enabled = False
                cmbLowWaist.Enabled = False

            ' The leotard sloper matches the top except that arm shape is off and crotch width is
            ' on. Side arm point is also disabled and zeroed.
            Case "Fitting Leotard" ' Style Name for a Playsuit Sloper
                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)
                AllFormSettings.EnableArmShape(False)
                AllFormSettings.EnableCrotchShape(False)
                cmbCrotchWidth.Enabled = True
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbShoulderHeight.Enabled = True

                cmbShoulderLength.Enabled = True
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = True
                ' The box text and udtSetting.SideArmPoint are both set to 0, so that the disabled
                ' control and the stored value agree.
                cmbSideArmPoint.Text = "0"
                udtSetting.SideArmPoint = 0
                cmbChestEase.Enabled = True

                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False
                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False
                cmbHipDepth.Enabled = False
            ' The skirt sloper turns off every upper-body control and turns on waist darts, dart
            ' position and length, seam move and drops, low waist and hip depth. Crotch
            ' extensions, hip shape, crotch ease and the wild cut box stay off.
            Case "Fitting Skirt"  ' Style name for a skirt Sloper
                EnableFrontWaistDarts(True)
                EnableBackWaistDarts(True)
                AllFormSettings.EnableArmShape(False)
                AllFormSettings.EnableCrotchShape(False)
                cmbCrotchEase.Enabled = False
                chkWildCut.Enabled = False

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbChestEase.Enabled = False

                cmbSsMove.Enabled = True
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = True
                cmbHipDepth.Enabled = True
            ' The pants sloper enables everything the skirt does, and adds crotch shape, crotch
            ' ease, the wild cut box, both crotch extensions and hip shape. Crotch width stays
            ' disabled from the reset at the top.
            Case "Fitting Pants" 'Style name for pants Sloper
                EnableFrontWaistDarts(True)
                EnableBackWaistDarts(True)
                AllFormSettings.EnableArmShape(False)
                AllFormSettings.EnableCrotchShape(True)
                cmbCrotchEase.Enabled = True
                chkWildCut.Enabled = True
                cmbSsMove.Enabled = True
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbBCrotchExt.Enabled = True
                cmbHipShape.Enabled = True
                cmbLowWaist.Enabled = True
                cmbHipDepth.Enabled = True
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
                cmbShoulderHeight.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbChestEase.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Default style values are written for the four fitting slopers. Each number is paired with
    ''' its udtStyleText counterpart, so changing one means changing the other to keep them in step.
    ''' </summary>
    Friend Sub ResetSloperStyles()
        ' ******************************************************************************************
        ' Name:     ResetSloperStyles
        ' ******************************************************************************************

        If Not gbLoadStyle Then
            ' This reset runs only when no style is being loaded. The Select below runs in both
            ' cases, so the fields it lists are overwritten even on a loaded style.
            ResetStyleName(True) 'Sets structures back to group default values
        End If

        Select Case udtStyleText.UStyle
            ' The top sloper is set to waist length, unfitted, with no upper or lower closure, a
            ' back zipper, no darts, jewel necklines, a straight hem and sweep, and a tapered
            ' set-in sleeve. Its finished length is copied from udtDefault.SheathShortLen.
            Case "Fitting Top"
                udtStyle.ULength = 1                ' Waist length
                udtStyleText.ULength = "Waist Length"
                udtStyle.WaistFit = 3               ' Unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.UClosure = 0               ' No Closure
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 1
                udtStyleText.BClosure = "Back Zipper"
                udtStyle.LClosure = 0               ' No Closure
                udtStyleText.LClosure = "No Closure"
                udtStyle.FDarts = 0
                udtStyle.BDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.NumFTorsoDarts = 0
                udtStyle.NumBTorsoDarts = 0
                udtStyle.FNeckline = 1
                udtStyle.BNeckline = 1
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                udtStyleText.FNeckline = "Jewel"
                udtStyleText.BNeckline = "Jewel"
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Darted"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                udtSetting.FinLength = udtDefault.SheathShortLen
                udtStyle.ArmholeType = 1
                udtStyle.SleeveStyle = 2    ' Set in Sleeve
                udtStyleText.SleeveStyle = "Set In"
                udtStyle.SleeveSeam = 1                       ' Tapered
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = 1                   'Straight Sleeve
                udtStyleText.SleeveHemShape = "Straight"
            Case "Fitting Leotard"
                udtStyle.ULength = 1                ' Waist length
                udtStyleText.ULength = "Waist Length"
                udtStyle.WaistFit = 3               ' Unfitted
                udtStyleText.WaistFit = "Unfitted"
                udtStyle.UClosure = 0               ' No Closure,
                udtStyleText.UClosure = "No Closure"
                udtStyle.BClosure = 1  ' but is not sewn together at the center back, therefore has a back zipper.
                udtStyleText.BClosure = "Back Zipper"
                ' The leotard sloper differs from the top in three values: lower closure 4 ("Back
                ' Zipper") where the top has 0, ArmholeType 3 where the top has 1, and
                ' LeotardLegStyle set to 1 ("Hip Cut").
                udtStyle.LClosure = 4
                udtStyleText.LClosure = "Back Zipper"

                udtStyle.FDarts = 0
                udtStyle.BDarts = 0
                udtStyleText.FDarts = "No Darts"
                udtStyle.FNeckline = 1
                udtStyle.BNeckline = 1
                udtStyleText.FNeckline = "Jewel"
                udtStyleText.BNeckline = "Jewel"
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                udtStyle.LStyle = 1
                udtStyleText.LStyle = "Darted"
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                udtStyle.LeotardLegStyle = 1
                udtStyleText.LeotardLegStyle = "Hip Cut"

                udtSetting.FinLength = udtDefault.SheathShortLen
                udtStyle.ArmholeType = 3
                udtStyle.SleeveStyle = 2
                udtStyleText.SleeveStyle = "Set In"    ' Set In Sleeve
                udtStyle.SleeveSeam = 1                       ' Tapered
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = 1                   'Straight Sleeve
                udtStyleText.SleeveHemShape = "Straight"
            ' The skirt sloper sets only its waist fit, closure, style, sweep, a 1.5 waistband
            ' width and the SkirtKneeLen finished length. Every other field keeps the value from
            ' ResetStyleName or from the loaded style.
            Case "Fitting Skirt"
                udtStyle.WaistFit = 1 ' Fitted Waist
                udtStyleText.WaistFit = "Fitted"  ' Fitted Waist
                udtStyle.LClosure = 4 ' Back Zipper Closure
                udtStyleText.LClosure = "Back Zipper" ' Back Zipper Closure
                udtStyle.LStyle = 1 ' Straight Skirt
                udtStyleText.LStyle = "Skirt" ' straight Skirt
                udtStyle.HemlineSweep = 1   'ALWAYS STRAIGHT
                udtStyleText.HemlineSweep = "Straight"
                udtSetting.WaistbandWidth = 1.5  ' Width of Waistband
                udtSetting.FinLength = udtDefault.SkirtKneeLen  ' Skirts end above the knee
            ' The pants sloper sets the same waist, closure and waistband values as the skirt, but
            ' does not set FinLength or HemlineSweep. It adds PantLegStyle 1 ("Slim Cut").
            Case "Fitting Pants"
                udtStyle.WaistFit = 1    ' Fitted Waist
                udtStyleText.WaistFit = "Fitted"    ' Fitted Waist
                udtStyle.LClosure = 4    ' Back Zipper Closure
                udtStyleText.LClosure = "Back Zipper"    ' Back Zipper Closure
                udtStyle.LStyle = 1 ' Classic
                udtStyleText.LStyle = "Classic"    ' Classic
                udtStyle.PantLegStyle = 1 ' Slim Cut - no elastic band is sewn in the leg
                udtStyleText.PantLegStyle = "Slim Cut" ' Slim Cut - no elastic band is sewn in the leg
                udtSetting.WaistbandWidth = 1.5      ' Width of Waistband
        End Select
    End Sub
End Module
