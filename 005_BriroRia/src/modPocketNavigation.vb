' Sets which pocket controls on the style form are enabled, what their drop-down lists hold and
' which lower pocket is selected, working from the shared records udtStyle, udtStyleText,
' udtSetting, udtMeas and udtGlobal. EnablePocketsTab picks one rule set by garment type. Each
' rule set disables the pocket buttons that the current length, style or waist cannot take, and
' when the chosen lower pocket is one of them it falls back to pocket 0, "No Pocket".
' EnableLowerPockets fills the opening, depth and bag lists for the chosen lower pocket, adjusts
' udtSetting values unless gbLoadStyle is set, and limits front waist darts. EnablePocketSettings
' turns the height and width boxes of each numbered pocket slot on or off. Values are stored in
' one scale and shown either as stored (iUnits 0) or multiplied by dUnits and rounded to
' RoundUnits (iUnits 1).
Imports System.Reflection
Imports DevExpress.XtraEditors

''' <summary>
''' Holds no state of its own: every routine reads and writes the shared style records and form
''' controls directly, so each change shows on the form at once.
''' </summary>
Module modPocketNavigation

    ''' <summary>
    ''' Exactly one garment routine runs: types 3, 5, 8, 6 and 14 have their own rules, and any
    ''' other value, 0 included, uses the general upper-style rules. The lower pocket height check
    ''' comes after that call, so it sees LPocket after any fallback to 0. It can only switch the
    ''' height box on, never off.
    ''' </summary>
    Friend Sub EnablePocketsTab()

        '   this sub is called from the clicked event of the pocket tab
        '   procedure: enable and disable pocket options

        Select Case giGarmentType
            Case 3
                EnableIntegratedDressPockets()
            Case 5
                EnableIntegratedJumpsuitPockets()
            Case 8
                EnableIntegratedSkirtPockets()
            Case 6
                EnableIntegratedPantsPockets()
            Case 14
                EnableIntegratedToddlerPockets()
            Case Else
                EnableIntegratedPocketStyles()
            End Select

        ' enable lower pocket height if pocket is changeable
        If udtStyle.LPocket > 0 Then cmbLPocketHeight.Enabled = True

    End Sub

    ''' <summary>
    ''' Slots Pocket1 to Pocket8 map to index 1 to 8 of cmbPocketHeight and cmbPocketWidth, and
    ''' index 0 is not touched. A slot value of 0 disables both boxes, and any other value, negative
    ''' included, enables them. For example, Pocket3 = 2 turns on cmbPocketHeight(3) and
    ''' cmbPocketWidth(3). Adding a slot needs another block like these.
    ''' </summary>
    Friend Sub EnablePocketSettings()

        '   procedure: enables pocket settings based on pocket style

        Try

            Select Case udtStyle.Pocket1
                Case 0
                    cmbPocketHeight(1).Enabled = False
                    cmbPocketWidth(1).Enabled = False
                Case Else
                    cmbPocketHeight(1).Enabled = True
                    cmbPocketWidth(1).Enabled = True
            End Select

            Select Case udtStyle.Pocket2
                Case 0
                    cmbPocketHeight(2).Enabled = False
                    cmbPocketWidth(2).Enabled = False
                Case Else
                    cmbPocketHeight(2).Enabled = True
                    cmbPocketWidth(2).Enabled = True
            End Select

            Select Case udtStyle.Pocket3
                Case 0
                    cmbPocketHeight(3).Enabled = False
                    cmbPocketWidth(3).Enabled = False
                Case Else
                    cmbPocketHeight(3).Enabled = True
                    cmbPocketWidth(3).Enabled = True
            End Select

            Select Case udtStyle.Pocket4
                Case 0
                    cmbPocketHeight(4).Enabled = False
                    cmbPocketWidth(4).Enabled = False
                Case Else
                    cmbPocketHeight(4).Enabled = True
                    cmbPocketWidth(4).Enabled = True
            End Select

            Select Case udtStyle.Pocket5
                Case 0
                    cmbPocketHeight(5).Enabled = False
                    cmbPocketWidth(5).Enabled = False
                Case Else
                    cmbPocketHeight(5).Enabled = True
                    cmbPocketWidth(5).Enabled = True
            End Select

            Select Case udtStyle.Pocket6
                Case 0
                    cmbPocketHeight(6).Enabled = False
                    cmbPocketWidth(6).Enabled = False
                Case Else
                    cmbPocketHeight(6).Enabled = True
                    cmbPocketWidth(6).Enabled = True
            End Select

            Select Case udtStyle.Pocket7
                Case 0
                    cmbPocketHeight(7).Enabled = False
                    cmbPocketWidth(7).Enabled = False
                Case Else
                    cmbPocketHeight(7).Enabled = True
                    cmbPocketWidth(7).Enabled = True
            End Select

            Select Case udtStyle.Pocket8
                Case 0
                    cmbPocketHeight(8).Enabled = False
                    cmbPocketWidth(8).Enabled = False
                Case Else
                    cmbPocketHeight(8).Enabled = True
                    cmbPocketWidth(8).Enabled = True
            End Select

        Catch ex As Exception
            GeneralError(MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Starts from all four lower pocket controls disabled, then enables and fills the ones that
    ''' suit udtStyle.LPocket. intIndex is a Double so the list loops can step by 0.25 or 0.6.
    ''' Unless gbLoadStyle is set, out-of-range udtSetting values are overwritten in the record
    ''' itself, not just on screen, so they persist after this call. A loaded style therefore keeps
    ''' the values it was saved with.
    ''' </summary>
    Friend Sub EnableLowerPockets()

        '   this procedure configures lower pocket options

        Dim intIndex As Double

        Try

            ' clear all values
            cmbLPocketHeight.Enabled = False
            cmbPktOpen.Enabled = False
            cmbPktDepth.Enabled = False
            cmbPktBag.Enabled = False

            ' Lower pocket values with no Case here, such as 0, 4 or 10, leave all four boxes
            ' disabled and their lists and text untouched. The dart check further down still runs
            ' for them.
            Select Case udtStyle.LPocket
                
                ' Only the bag box is enabled, and only its list is rebuilt. The opening list
                ' keeps whatever items it already had, while its text is still rewritten below.
                Case 3
                    
                    cmbPktBag.Enabled = True
                    cmbPktBag.Properties.Items.Clear()
                    ' set bag depth to 4 if it is > 7, if not loading a style
                    If gbLoadStyle = False And udtSetting.BagDepth > 7 Then udtSetting.BagDepth = 4

                    ' iUnits 0 fills lists in quarter steps and shows stored values as they are.
                    ' iUnits 1 fills lists in 0.6 steps and shows stored values converted. Any
                    ' other iUnits leaves the cleared list empty and the text unchanged.
                    Select Case udtGlobal.iUnits

                        Case 0

                            ' From 1 to 7 in steps of 0.25 gives 25 entries: 1, 1.25 and so on up
                            ' to 7. Because 0.25 is exact in binary, the sum lands on 7 itself and
                            ' 7 is included.
                            intIndex = 1
                            Do While intIndex <= 7
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            ' Starting at 2.3 and adding 0.6 while the value is at most 15 gives
                            ' 22 entries, the last near 14.9.
                            intIndex = 2.3
                            Do While intIndex <= 15
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop
                            ' Only the displayed text is converted, and the record keeps the
                            ' stored scale. For example, with dUnits = 2 and RoundUnits = 1, a
                            ' PktOpen of 5.25 shows as 10.5.
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                ' Opening and bag are editable. When not loading, a PktOpen of 4 becomes 5 and a
                ' BagDepth of 3 becomes 2.
                Case 1
                    
                    cmbPktOpen.Enabled = True

                    cmbPktBag.Enabled = True
                    ' set pocket opening to 5 if  < 5
                    ' set bag depth to 2 if > 2
                    If gbLoadStyle = False Then
                        If udtSetting.PktOpen < 5 Then udtSetting.PktOpen = 5
                        If udtSetting.BagDepth > 2 Then udtSetting.BagDepth = 2
                    End If
                    ' Lists are cleared before refilling, so calling this routine again does not
                    ' stack duplicate entries.
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()

                    Select Case udtGlobal.iUnits

                        Case 0

                            ' The opening list runs 3 to 7 (17 entries) and the bag list 2 to 10
                            ' (33 entries). The adjusted opening of at least 5 falls inside the
                            ' first list, and a bag depth cut to 2 is the first entry of the
                            ' second.
                            intIndex = 3
                            Do While intIndex <= 7
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop
                            intIndex = 2
                            Do While intIndex <= 10
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            intIndex = 7.5
                            Do While intIndex <= 15
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop
                            intIndex = 5
                            Do While intIndex <= 25
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                ' Height, opening and bag are editable, but pocket depth is not. When not loading,
                ' opening and bag depth are each raised to at least 5.
                Case 2

                    cmbLPocketHeight.Enabled = True
                    cmbPktOpen.Enabled = True
                    cmbPktBag.Enabled = True
                    If gbLoadStyle = False Then
                        If udtSetting.PktOpen < 5 Then udtSetting.PktOpen = 5
                        If udtSetting.BagDepth < 5 Then udtSetting.BagDepth = 5
                    End If
                    ' Pocket height is set back to 1 every time this case runs, unless a style
                    ' is loading.
                    If gbLoadStyle = False Then udtSetting.LPocketHeight = 1
                    ' This line runs before the unit branch, so the height text is multiplied by
                    ' dUnits and rounded to RoundUnits for both values of iUnits.
                    cmbLPocketHeight.Text = Math.Round(udtSetting.LPocketHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()

                    Select Case udtGlobal.iUnits

                        Case 0

                            ' Same ranges as lower pocket 1. A bag depth raised to 5 sits inside
                            ' the 2 to 10 list.
                            intIndex = 3
                            Do While intIndex <= 7
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop
                            intIndex = 2
                            Do While intIndex <= 10
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop
                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            intIndex = 7.6
                            Do While intIndex <= 15
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop
                            intIndex = 5
                            Do While intIndex <= 25
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop
                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                ' Opening, depth and bag are all editable, and their list ranges come from hip
                ' measurements. For example, with HipDepth 9 and no style loading, a PktOpen of 4
                ' becomes 1, a PktDepth of 7 becomes 8.5 and a BagDepth of 2 becomes 3.
                Case 5

                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
                    cmbPktBag.Enabled = True
                    If gbLoadStyle = False Then
                        ' - if pock open > 3 then pkt open = 1
                        ' - if pkt depth < hip depth - 0.5 then pkt depth = hip depth - 0.5
                        ' - if bag depth < 3 then bag depth = 3
                        If udtSetting.PktOpen > 3 Then udtSetting.PktOpen = 1
                        If udtSetting.PktDepth < (udtSetting.HipDepth - 0.5) Then udtSetting.PktDepth = udtSetting.HipDepth - 0.5
                        If udtSetting.BagDepth < 3 Then udtSetting.BagDepth = 3
                    End If
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktDepth.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()
                    
                    Select Case udtGlobal.iUnits

                        Case 0

                            intIndex = 1
                            ' The upper bound is CInt((HipCir + HipEase) / 6 - 1). With HipCir 38
                            ' and HipEase 4, that is 42 / 6 - 1 = 6, so the list holds 1 to 6 in
                            ' quarter steps, 21 entries. CInt rounds a .5 to the even whole
                            ' number, so 6.5 would give 6.
                            Do While intIndex <= CInt((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1)
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            ' With HipDepth 9, the depth list runs from CInt(3) = 3 to CInt(8.5) =
                            ' 8, since 8.5 rounds to even, giving 21 entries. The start is a whole
                            ' number because it passes through CInt.
                            intIndex = CInt(udtSetting.HipDepth / 3)
                            Do While intIndex <= CInt(udtSetting.HipDepth - 0.5)
                                cmbPktDepth.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            intIndex = 1
                            ' With HipDepth 9, the bag list runs from 1 to 5, 17 entries. At
                            ' HipDepth 13 it holds just 1. From 13.5 upward the bound is 0 or
                            ' less, so the loop never runs and the list stays empty.
                            Do While intIndex <= CInt(14 - udtSetting.HipDepth)
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktDepth.Text = udtSetting.PktDepth.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            ' Here the opening bound is compared unrounded after scaling by
                            ' dUnits, while the depth and bag bounds below go through CInt after
                            ' scaling.
                            intIndex = 3
                            Do While intIndex <= ((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1) * udtGlobal.dUnits
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            intIndex = CInt(udtSetting.HipDepth / 3 * udtGlobal.dUnits)
                            Do While intIndex <= CInt((udtSetting.HipDepth - 1) * udtGlobal.dUnits)
                                cmbPktDepth.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            intIndex = 3
                            Do While intIndex <= CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                ' Height, opening and bag are editable. Unlike lower pocket 2, LPocketHeight is
                ' not reset and the height text is not rewritten here. When not loading, opening
                ' is raised to at least 5 and bag depth to at least 3.
                Case 8

                    cmbLPocketHeight.Enabled = True
                    cmbPktOpen.Enabled = True
                    cmbPktBag.Enabled = True
                    If gbLoadStyle = False Then
                        If udtSetting.PktOpen < 5 Then udtSetting.PktOpen = 5
                        If udtSetting.BagDepth < 3 Then udtSetting.BagDepth = 3
                    End If
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()
                    
                    Select Case udtGlobal.iUnits

                        Case 0

                            intIndex = 3
                            Do While intIndex <= 7
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            ' The bag list runs from 1 to 5, 17 entries, so a bag depth raised to
                            ' 3 falls inside it.
                            intIndex = 1
                            Do While intIndex <= 5
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            intIndex = 7.5
                            Do While intIndex <= 15
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            intIndex = 2
                            Do While intIndex <= 25
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                ' Opening, depth and bag are editable. When not loading, a PktOpen of 2.5 becomes
                ' 4, a PktDepth of 3 becomes 5 and a BagDepth of 6 becomes 2. Values already
                ' inside the limits are kept.
                Case 7

                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
                    cmbPktBag.Enabled = True
                    If gbLoadStyle = False Then
                        If udtSetting.PktOpen < 3 Then udtSetting.PktOpen = 4
                        If udtSetting.PktDepth < 4 Then udtSetting.PktDepth = 5
                        If udtSetting.BagDepth > 4 Then udtSetting.BagDepth = 2
                    End If
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktDepth.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()
                    
                    Select Case udtGlobal.iUnits

                        Case 0

                            intIndex = 3
                            Do While intIndex <= CInt((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1)
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            ' The depth list runs from 4 to CInt(HipDepth - 1). HipDepth 9 gives 4
                            ' to 8, 17 entries. HipDepth 4.5 gives the single entry 4, since
                            ' CInt(3.5) rounds to 4. Below 4.5 the list is empty.
                            intIndex = 4
                            Do While intIndex <= CInt(udtSetting.HipDepth - 1)
                                cmbPktDepth.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            intIndex = 1
                            Do While intIndex <= CInt(14 - udtSetting.HipDepth)
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktDepth.Text = udtSetting.PktDepth.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            intIndex = 7.5
                            Do While intIndex <= 15
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            ' In this unit branch the depth list starts at a fixed 10, and the top
                            ' comes from HipDepth - 1 scaled by dUnits and rounded.
                            intIndex = 10
                            Do While intIndex <= CInt((udtSetting.HipDepth - 1) * udtGlobal.dUnits)
                                cmbPktDepth.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            intIndex = 3
                            Do While intIndex <= CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

                ' Lower pockets 6 and 9 share these rules. When not loading, opening below 3
                ' becomes 4, depth above 3 becomes 3 and bag depth above 2 becomes 2. For example,
                ' a PktDepth of 5 becomes 3.
                Case 6, 9

                    cmbPktOpen.Enabled = True
                    cmbPktDepth.Enabled = True
                    cmbPktBag.Enabled = True
                    If gbLoadStyle = False Then
                        If udtSetting.PktOpen < 3 Then udtSetting.PktOpen = 4
                        If udtSetting.PktDepth > 3 Then udtSetting.PktDepth = 3
                        If udtSetting.BagDepth > 2 Then udtSetting.BagDepth = 2
                    End If
                    cmbPktOpen.Properties.Items.Clear()
                    cmbPktDepth.Properties.Items.Clear()
                    cmbPktBag.Properties.Items.Clear()

                    Select Case udtGlobal.iUnits

                        Case 0

                            intIndex = 3
                            Do While intIndex <= CInt((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1)
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            ' With HipDepth 9, the depth list runs from 2 to CInt(8.5) = 8, 25
                            ' entries, so a depth cut to 3 is inside it.
                            intIndex = 2
                            Do While intIndex <= CInt(udtSetting.HipDepth - 0.5)
                                cmbPktDepth.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            intIndex = 1
                            Do While intIndex <= CInt(14 - udtSetting.HipDepth)
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.25
                            Loop

                            cmbPktOpen.Text = udtSetting.PktOpen.ToString
                            cmbPktDepth.Text = udtSetting.PktDepth.ToString
                            cmbPktBag.Text = udtSetting.BagDepth.ToString

                        Case 1

                            intIndex = 7.5
                            ' The opening bound is the same hip-based value as in the other unit
                            ' branch, scaled by dUnits and then rounded by CInt.
                            Do While intIndex <= CInt(((udtMeas.HipCir + udtSetting.HipEase) / 6 - 1) * udtGlobal.dUnits)
                                cmbPktOpen.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            intIndex = 5
                            Do While intIndex <= CInt((udtSetting.HipDepth - 0.5) * udtGlobal.dUnits)
                                cmbPktDepth.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            intIndex = 2
                            Do While intIndex <= CInt((14 - udtSetting.HipDepth) * udtGlobal.dUnits)
                                cmbPktBag.Properties.Items.Add(intIndex)
                                intIndex = intIndex + 0.6
                            Loop

                            cmbPktOpen.Text = Math.Round(udtSetting.PktOpen * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktDepth.Text = Math.Round(udtSetting.PktDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            cmbPktBag.Text = Math.Round(udtSetting.BagDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End Select

            End Select

            ' A second pass limits front waist darts for garment types 3, 5, 6, 8 and 18. It runs
            ' even when the lower pocket matched no Case above, as with pocket 10.
            Select Case giGarmentType

                Case 3, 5, 6, 8, 18

                    ' Lower pockets 6, 7, 9 and 10 allow one front waist dart at most. Buttons 2
                    ' and 3 are disabled, and a count above 1 is cut back. For example,
                    ' NumFWaistDarts 3 becomes 1.
                    If udtStyle.LPocket = 6 OrElse udtStyle.LPocket = 7 OrElse udtStyle.LPocket = 9 OrElse udtStyle.LPocket = 10 Then

                        FWaistDartBtns(2).Enabled = False
                        FWaistDartBtns(3).Enabled = False
                        If udtStyle.NumFWaistDarts > 1 Then
                            udtStyle.NumFWaistDarts = 1
                            ' The button index equals the dart count, so after the cut this checks
                            ' button 1.
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                        End If

                    Else

                        ' For other lower pockets, pants (type 6) hand dart buttons to
                        ' EnablePantDartsByStyle. Types 3, 5, 8 and 18 get no change to the dart
                        ' buttons in this branch.
                        If giGarmentType = 6 Then
                            EnablePantDartsByStyle()
                        End If

                    End If

                ' Other garment types leave the dart buttons as they are.
                Case Else

            End Select

        Catch ex As Exception
            ' Errors are reported rather than rethrown. Any udtSetting values already adjusted
            ' before the failure stay adjusted.
            GeneralError(MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Two independent checks run in turn: upper length first, then lower style. Either can reset
    ''' the selection, and each Case Else re-enables only its own buttons. Buttons 0, 3 and 10 are
    ''' not touched. For example, ULength 3 with LPocket 6 falls back to 0, and so does LStyle 4
    ''' with LPocket 2.
    ''' </summary>
    Friend Sub EnableIntegratedDressPockets()

        '   procedure: enables integrated dress pockets

        Select Case udtStyle.ULength

            Case 3, 4

                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 4, 5, 6, 7, 9

                        ' The number, the text and the checked button are set together so the
                        ' three stay in step. After the assignment, LPockets(udtStyle.LPocket) is
                        ' LPockets(0).
                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            Case Else

                LPockets(4).Enabled = True
                LPockets(5).Enabled = True
                LPockets(6).Enabled = True
                LPockets(7).Enabled = True
                LPockets(9).Enabled = True

        End Select

        Select Case udtStyle.LStyle

            ' Lower styles 4, 7 and 15 disable buttons 1, 2 and 8. Other lower styles turn
            ' them back on.
            Case 4, 7, 15

                LPockets(1).Enabled = False
                LPockets(2).Enabled = False
                LPockets(8).Enabled = False

                Select Case udtStyle.LPocket

                    Case 1, 2, 8

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            Case Else

                LPockets(1).Enabled = True
                LPockets(2).Enabled = True
                LPockets(8).Enabled = True

        End Select

    End Sub
    ''' <summary>
    ''' On jumpsuits, buttons 4, 5, 6, 7 and 9 are allowed only for upper length 1 or 2. For other
    ''' lengths, a chosen pocket 4, 5, 6, 7 or 9 falls back to "No Pocket".
    ''' </summary>
    Friend Sub EnableIntegratedJumpsuitPockets()

        '   procedure: sets jumpsuit pockets

        Select Case udtStyle.ULength

            ' Buttons 0 to 3, 8 and 10 are left as they are for every length.
            Case 1, 2

                LPockets(4).Enabled = True
                LPockets(5).Enabled = True
                LPockets(6).Enabled = True
                LPockets(7).Enabled = True
                LPockets(9).Enabled = True

            Case Else

                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 4, 5, 6, 7, 9

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Rules are keyed on the lower style's display text, matched exactly. A name that is not
    ''' listed goes to the waist check in Case Else. Buttons 0, 1, 2, 4 and 8 are not touched.
    ''' Buttons 3 and 10 are only ever disabled here, so they keep their earlier state in branches
    ''' that do not mention them.
    ''' </summary>
    Friend Sub EnableIntegratedPantsPockets()

        ' this procedure enables pant pockets

        Select Case udtStyleText.LStyle

            ' These styles allow 5, 6, 7 and 9 whatever the waist.
            Case "Classic Jeans", "Hip Huggers", "Pull On"

                LPockets(5).Enabled = True
                LPockets(6).Enabled = True
                LPockets(7).Enabled = True
                LPockets(9).Enabled = True

            Case "Sailor"

                LPockets(10).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 5, 6, 7, 9, 10

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            ' The widest block also removes button 3, so only 0, 1, 2, 4 and 8 keep their earlier
            ' state.
            Case "No Sideseam", "Stretch Yoke", "No Ss Boyfriend", "Running Shorts",
                 "Bikini Briefs", "Boxers", "Panel", "Side Placket", "Tap Shorts",
                 "Wrap Pants", "Tights", "Leggings", "Bloomers"

                LPockets(10).Enabled = False
                LPockets(3).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 3, 5, 6, 7, 9, 10

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            Case "Dojo Pants", "Sweat Pants", "Pegged", "Briefs", "Work Out", "Inset Panel"

                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 5, 6, 7, 9

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            ' For styles not named above, the numeric waist decides. Waists 1, 2, 4, 6 and 8 allow
            ' 5, 6, 7 and 9. For example, LWaist 3 with LPocket 7 falls back to "No Pocket".
            Case Else

                Select Case udtStyle.LWaist

                    Case 1, 2, 4, 6, 8

                        LPockets(5).Enabled = True
                        LPockets(6).Enabled = True
                        LPockets(7).Enabled = True
                        LPockets(9).Enabled = True

                    Case Else

                        LPockets(5).Enabled = False
                        LPockets(6).Enabled = False
                        LPockets(7).Enabled = False
                        LPockets(9).Enabled = False

                        Select Case udtStyle.LPocket

                            Case 5, 6, 7, 9

                                udtStyle.LPocket = 0
                                udtStyleText.LPocket = "No Pocket"
                                LPockets(udtStyle.LPocket).Checked = True

                        End Select

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Every call first enables all eleven buttons, 0 to 10, so the result depends only on the
    ''' current lower style and waist, not on what an earlier call disabled. For example, "Classic"
    ''' with LWaist 5 leaves 0, 1, 2, 3, 8 and 10 enabled.
    ''' </summary>
    Friend Sub EnableIntegratedSkirtPockets()

        ' this procedure enables skirt pockets
        '   procedure: skirt pockets

        LPockets(0).Enabled = True
        LPockets(2).Enabled = True
        LPockets(1).Enabled = True
        LPockets(8).Enabled = True
        LPockets(3).Enabled = True
        LPockets(10).Enabled = True
        LPockets(4).Enabled = True
        LPockets(5).Enabled = True
        LPockets(6).Enabled = True
        LPockets(7).Enabled = True
        LPockets(9).Enabled = True

        Select Case udtStyleText.LStyle

            ' These styles keep every button enabled, but the waist check below can still narrow
            ' them.
            Case "Classic", "Trouser Pleats", "Gored", "Jeans", "Hip Hugger", "Yoked", "A-Line", "Puzzle", "Inset Hem",
                "Tiered", "Flounced", "Chevron"

            ' Only buttons 0 and 3 stay enabled. Any selection other than 3 is reset, and a
            ' selection of 0 is simply re-checked.
            Case "Paper Bag", "Knife Pleats", "Eight Panel", "Inset Panel"

                LPockets(2).Enabled = False
                LPockets(1).Enabled = False
                LPockets(8).Enabled = False
                LPockets(10).Enabled = False
                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                If Not udtStyle.LPocket = 3 Then
                    udtStyle.LPocket = 0
                    udtStyleText.LPocket = "No Pocket"
                    LPockets(udtStyle.LPocket).Checked = True
                End If

            ' Buttons 0 to 3 and 8 stay enabled for these styles.
            Case "Pull On", "Scarf Hem", "Asymmetrical", "Slinky", "Circle", "Handkerchief", "Box Pleats", "Gathered", "Sarong", "Crinoline", "Dirndl", "Petticoat", "Hoop Skirt"

                LPockets(10).Enabled = False
                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 4, 5, 6, 7, 9, 10

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            ' Lower styles not named in any list keep only 0, 1, 2 and 8.
            Case Else

                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False
                LPockets(3).Enabled = False
                LPockets(10).Enabled = False

                Select Case udtStyle.LPocket

                    Case 3, 4, 5, 6, 7,
                            9, 10

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

        End Select

        ' The waist check only disables, so buttons switched off by the style groups above stay
        ' off.
        Select Case udtStyle.LWaist

            Case 3, 5, 9, 11

                LPockets(4).Enabled = False
                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(9).Enabled = False

                Select Case udtStyle.LPocket

                    Case 4, 5, 6, 7,
                         9

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' General upper-style rules. The listed styles block pockets 3 and 8. Other styles re-enable
    ''' both buttons.
    ''' </summary>
    Friend Sub EnableIntegratedPocketStyles()

        '   procedure: enables appropriate pocket styles

        Select Case udtStyleText.UStyle

            ' The listed upper styles are matched exactly on the display text. Only buttons 3 and
            ' 8 are affected, and a selection of either falls back to "No Pocket".
            Case "Tail Coat", "Ribbing Inset", "Caftan", "Cropped", "Box",
                 "Tie Front", "Shrug", "Classic Vest", "Pinafore Vest",
                 "Bolero Vest", "Bolero", "Crop Top", "Capelet", "Layered Cape",
                 "Deco Cape", "Pleated Shrug", "Petal Capelet"

                LPockets(3).Enabled = False
                LPockets(8).Enabled = False

                Select Case udtStyle.LPocket

                    Case 3, 8

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            Case Else

                LPockets(3).Enabled = True
                LPockets(8).Enabled = True

        End Select

    End Sub
    ''' <summary>
    ''' Keyed on the upper style text, which here also holds pants and skirt names. The "Skirt"
    ''' branch looks further at the lower style. Buttons 0, 1, 2, 4, 8 and 9 are not touched. A
    ''' waist check then runs on top of the style result.
    ''' </summary>
    Friend Sub EnableIntegratedToddlerPockets()

        '   procedure: enables integrated toddler pockets 
        Select Case udtStyleText.UStyle

            ' These styles block 3, 5, 6, 7 and 10.
            Case "Leotard", "Cape", "Capelet", "Bolero", "Vest", "Dress Shirt", "Shrug",
                 "Panel Pants", "Tights", "Briefs", "Bloomers", "Sweat Pants"

                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(3).Enabled = False
                LPockets(10).Enabled = False

                Select Case udtStyle.LPocket

                    Case 3, 5, 6,
                         7, 10

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            ' "Skort" enables button 3 and blocks 5, 6, 7 and 10.
            Case "Skort"

                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(10).Enabled = False
                LPockets(3).Enabled = True

                Select Case udtStyle.LPocket

                    Case 5, 6, 7,
                         10

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

            ' For "Skirt", gathered, circle and handkerchief lower styles block 3, 5, 6, 7 and 10,
            ' and other lower styles enable all five.
            Case "Skirt"

                Select Case udtStyleText.LStyle

                    Case "Gathered", "Circle", "Handkerchief"

                        LPockets(5).Enabled = False
                        LPockets(6).Enabled = False
                        LPockets(7).Enabled = False
                        LPockets(3).Enabled = False
                        LPockets(10).Enabled = False

                        Select Case udtStyle.LPocket

                            Case 3, 5, 6,
                                 7, 10

                                udtStyle.LPocket = 0
                                udtStyleText.LPocket = "No Pocket"
                                LPockets(udtStyle.LPocket).Checked = True

                        End Select

                    Case Else

                        LPockets(5).Enabled = True
                        LPockets(6).Enabled = True
                        LPockets(7).Enabled = True
                        LPockets(3).Enabled = True
                        LPockets(10).Enabled = True

                End Select

            ' These three upper styles enable all five buttons, and only the waist check below can
            ' still block 5, 6 and 7.
            Case "Classic Pants", "Jeans", "Culottes"

                LPockets(5).Enabled = True
                LPockets(6).Enabled = True
                LPockets(7).Enabled = True
                LPockets(3).Enabled = True
                LPockets(10).Enabled = True

            ' Any other upper style blocks 5, 6 and 7 and enables 3 and 10.
            Case Else

                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False
                LPockets(3).Enabled = True
                LPockets(10).Enabled = True

                Select Case udtStyle.LPocket

                    Case 5, 6, 7

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

        End Select

        ' Waists 3 and 10 block 5, 6 and 7 even when the style allowed them. For example, "Jeans"
        ' with LWaist 10 and LPocket 6 falls back to "No Pocket".
        Select Case udtStyle.LWaist

            Case 3, 10

                LPockets(5).Enabled = False
                LPockets(6).Enabled = False
                LPockets(7).Enabled = False

                Select Case udtStyle.LPocket

                    Case 5, 6, 7

                        udtStyle.LPocket = 0
                        udtStyleText.LPocket = "No Pocket"
                        LPockets(udtStyle.LPocket).Checked = True

                End Select

        End Select

    End Sub

End Module
