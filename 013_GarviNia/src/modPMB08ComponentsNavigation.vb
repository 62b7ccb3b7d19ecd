Imports System.Reflection

Module modPMB08ComponentsNavigation

    Friend Sub EnablePMB08FrontNecklinesByStyle()

        Dim bEnable As Boolean = True

        Try

            'set default front neck width
            If Not gbLoadStyle Then

                ' Widths above 2.0 in base units fall back to the default. The combo shows the
                ' value multiplied by dUnits. This block is skipped while a style is loading, so
                ' loaded widths stay as they are.
                If udtSetting.NeckWidth > 2.0# Then udtSetting.NeckWidth = udtDefault.NeckWidth
                cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString

            End If

            ' Styles not listed here keep their current front neckline, and the list stays
            ' enabled.
            Select Case udtStyleText.UStyle

                Case "Katori Blouse Single", "Katori Blouse Double"

                    'PG. 28.14 SCOOP NECKLINE
                    udtStyle.FNeckline = 2
                    udtStyleText.FNeckline = "Scoop"
                    udtSetting.FNeckDepth = 5.0#

                Case "Sari Blouse Sundress"

                    'PG. 45.6 STRAIGHT VEE OR SQUARE NECKLINE
                    Select Case udtStyle.FNeckline

                        ' Necklines 3 and 22 are allowed for this style. Any other neckline is
                        ' replaced by 3.
                        Case 3, 22
                            'do nothing

                        Case Else
                            udtStyle.FNeckline = 3
                            udtStyleText.FNeckline = "Straight Vee"

                    End Select

                Case "Sari Blouse Strapless"

                    'PG. 46.6 STRAIGHT NECKLIN OR SQUARE NECKLINE
                    Select Case udtStyle.FNeckline

                        Case 3, 5, 22
                            'do nothing

                        Case Else
                            udtStyle.FNeckline = 22
                            udtStyleText.FNeckline = "Straight"

                    End Select

                Case "Sari Blouse Off Shoulder"

                    'PG. 48.6 SCOOP NECKLINE
                    Select Case udtStyle.FNeckline
                        Case 2, 3
                            'do nothing
                        Case Else
                            udtStyle.FNeckline = 2
                            udtStyleText.FNeckline = "Scoop"
                    End Select

                Case "Sari Blouse Pinafore"

                    'PG. 52.6 NONE

                    bEnable = False

                Case "Sari Blouse One Shoulder", "Kaftan One Shoulder"

                    'PG. 41.5 BALDLLA NECKLINE

                    bEnable = False

                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings",
                                "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants",
                                "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants", "Lehenga Skirt"

                    'PG 4.10, UPDATED FOR SIZE 8.0
                    'PG. 1.11 0 NECK WIDTH FOR PANTS
                    'PG 20 0 NECK DEPTH FOR ALL GARMENTS GREATER THAN FRONT NECK PANTS
                    bEnable = False

            End Select

            'reset neck point and load front neckline measurement settings
            ResetCollectionsNeckPoint(True)
            CollectionsEnableNecklineCombos()
            CollectionsChangeFrontNeckDepth()
            AllFormSettings.EnableNeckShape()

            'load FRONT necklin styles info list box
            LoadPMB08FrontNecklinesListBox()

            ' The list is enabled or disabled after it is reloaded, so the reload cannot undo the
            ' state set by the style cases.
            lstFNeckStyles.Enabled = bEnable

            ' Selection is matched by the neckline text, so FNeckline text must equal an item in
            ' the reloaded list.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch ex As Exception
            ' Errors are reported with this method's name and are not rethrown, so the caller
            ' continues.
            Dim sMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMessage, ex)
        End Try

    End Sub

    Friend Sub EnablePMB08BackNecklinesByStyle()

        'enables advanced neckline combos for changing back neckline and necklines
        Dim bEnable As Boolean = True

        Try

            Select Case udtStyleText.UStyle

                Case "Sari Blouse Off Shoulder"

                    'SCOOP BACK NECKLINE
                    Select Case udtStyle.BNeckline
                        Case 2, 3
                            'do nothing
                        Case Else
                            udtStyle.BNeckline = 2
                            udtStyleText.BNeckline = "Scoop"
                    End Select

                Case "Sari Blouse Pinafore", "Sari Blouse Halter", "Sari Blouse One Shoulder", "Sari Blouse Strapless"

                    'DO NOT SET DEFAULT BACK NECKLINE StyleText FOR GARMENTS SPECIFIED

                    bEnable = False

                Case "Sari Blouse Sundress"

                    'PG. 45.6 NO SETTINGS

                    bEnable = False

                    'reset back neckline style
                    udtStyle.BNeckline = 16
                    udtStyleText.BNeckline = "Straight"

                Case "Kaftan One Shoulder"

                    '8.0 updated for sizing pants, default none given for back neckline

                    bEnable = False

                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings",
                    "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants",
                    "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants",
                    "Lehenga Skirt"


                    'PG 4.10, UPDATED FOR SIZE 8.0
                    'PG. 1.11 0 NECK WIDTH FOR PANTS
                    'PG 20 0 NECK DEPTH FOR ALL GARMENTS GREATER THAN FRONT NECK PANTS
                    bEnable = False

                Case Else
                    bEnable = True

            End Select

            ' The back neck depth is recalculated before the back list is reloaded and selected.
            CollectionsChangeBackNeckDepth()

            ' This runs after the style cases. These front necklines disable the back list for
            ' every style, including ones that enabled it above.
            Select Case udtStyle.FNeckline

                Case 4, 17, 22, 23, 56
                    bEnable = False

            End Select

            'load BACK necklin styles info list box
            LoadPMB08BackNecklinesListBox()

            lstBNeckStyles.Enabled = bEnable

            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline

        Catch ex As Exception
            Dim sMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMessage, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the collar rules. Any collar style above zero disables the back neckline list and
    ''' resets the back neckline. A zero collar style restores the back neckline defaults through
    ''' EnablePMB08BackNecklinesByStyle.
    ''' </summary>
    Friend Sub SetPMB08CollarStyles()

        Try

            gbSetCollars = True
            ' Each closure refresh is skipped while its own flag is set.
            If Not gbSetFrontClosure Then EnablePMB08FrontClosuresByStyle()
            If Not gbSetBackClosure Then EnablePMB08BackClosuresByStyle()
            ChangeCollarWidth()

            ' All three collar combos start disabled. The neckline and collar cases below only
            ' re-enable them, so a combo stays off unless some case turns it on.
            cmbCollar.Enabled = False
            cmbCollarPoints.Enabled = False
            cmbCollarSpread.Enabled = False

            ' This check is separate from the collar style. Any of these front necklines enables
            ' the collar combo whatever CollarStyle is.
            Select Case udtStyle.FNeckline

                Case 14, 34, 35, 57
                    'SIZE 8.0,  BALDLLA NECKLINE
                    cmbCollar.Enabled = True

            End Select

            Select Case udtStyle.CollarStyle

                Case 1

                    'updated for size 8.0
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True
                    cmbCollarSpread.Enabled = True

                Case 2
                    'BALDLA COLLAR
                    'updated for size 8.0
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True

                Case 30, 39
                    'updated for size 8.0
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True

                Case 36
                    'WINDSOR COLLAR, UPDATED FOR SIZE 8.0
                    cmbCollar.Enabled = True
                    cmbCollarSpread.Enabled = True
                    ' The spread is stored in base units and shown scaled. For example, with
                    ' dUnits 2.54 the combo shows -5.08 after RoundNum.
                    udtSetting.CollarSpread = -2.0#
                    cmbCollarSpread.Text = RoundNum(CDbl(udtSetting.CollarSpread * udtGlobal.dUnits)).ToString

                Case 18, 21, 22, 24, 29, 43

                    'FRONT AND BACK NECKLINES SAME, AND BACK HAS NO CLOSURE, COLLARS
                    cmbCollar.Enabled = True
                    ' Disabling the underlap button does not clear a closure that is already
                    ' underlap, so a stored value of 2 is reset explicitly.
                    UClosureBtns(2).Enabled = False
                    If udtStyle.UClosure = 2 Then

                        'FRONT CLOSURE SET TO UNDERLAP
                        'RESET FRONT CLOSURE TO ZERO
                        ResetFrontClosureOption()

                    End If

                Case 19

                    'NO BUTTONS THEREFORE FRONT CLOSURE CANNOT BE SET TO UNDERLAP
                    'UPDATED FOR SIZE 8.0
                    EnableCollectionsBackClosures(False)
                    UClosureBtns(2).Enabled = False
                    If udtStyle.UClosure = 2 Then

                        'FRONT CLOSURE SET TO UNDERLAP
                        'RESET FRONT CLOSURE TO ZERO
                        ResetFrontClosureOption()

                    End If

                Case 11, 42

                    'NO POCKET PLACEMENT
                    EnableCollectionsFrontClosures(False)
                    EnableCollectionsBackClosures(False)

                    ' Here any non-zero front closure is reset, not only underlap, because both
                    ' closure groups are disabled.
                    If udtStyle.UClosure <> 0 Then
                        'FRONT CLOSURE SET TO NON-ZERO
                        'RESET FRONT CLOSURE TO ZERO
                        ResetFrontClosureOption()
                    End If

                    'RESET BACK CLOSURE TO ZERO
                    If udtStyle.BClosure <> 0 Then ResetBackClosureOption()

                    ' The button combo is enabled even though front and back closures are disabled
                    ' for these collars.
                    cmbButton.Enabled = True
                    cmbCollar.Enabled = True
                    cmbCollarPoints.Enabled = True

            End Select

            'set back neckline if collar sets back neckline
            If udtStyle.CollarStyle > 0 Then

                'disable BACK NECKLINE LIST BOX
                lstBNeckStyles.Enabled = False

                'reset back neckline collars to zero
                ResetBackNecklineOption()

            Else
                'set default BACK NECKLINES
                EnablePMB08BackNecklinesByStyle()

            End If

            'set front neckline style in list box
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            gbSetCollars = False

        Catch ex As Exception
            Dim sMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMessage, ex)
        End Try

    End Sub


End Module
