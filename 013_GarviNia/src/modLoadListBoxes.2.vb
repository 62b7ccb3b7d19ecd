' Rebuilds the sleeve-style list from the garment state held in the shared udtStyle and
' udtStyleText records, the module-level gdCapDiff value and giGarmentType. The routine first
' drops special sleeve codes (20 to 24) that do not belong to the chosen garment style. It then
' fills the list according to the armhole type, and armhole types 6 to 9 force their own sleeve
' code and name. Garment-style and neckline rules after that can reset the sleeve again or disable
' the list. Finally the stored style name is reselected in the list, so the records must be set
' before this is called.
Imports DevExpress.XtraEditors


Partial Module modLoadListBoxes
    '**********************************************************************************
    '*     Module: modLoadListBoxes                                                  *
    '*     Purpose: Load primary listboxes with sleeve, pants and skirt styles        *
    '**********************************************************************************

    '*************************************** SLEEVE STYLES  LIST BOX   *****************************************
    '*     Method: LoadSleevesListBox                                                        *
    '*     Purpose: Loads Sleeve Style ListBox                                        *
    '***********************************************************************************
    Friend Sub LoadSleevesListBox()

        ' The same value is passed as the second argument of every Add call below, so all entries
        ' share it; changing it here changes every item at once.
        Dim cnValue As Integer = 5 ' -- Sleeve Icon Index
        '       bEnabled = None of these styles are to be used. It will be default False. Some may be disabled under certain conditions
        '       bEnabled = Good to Go    It will be set to True
        '       bEnabled = some fit issue Do Not Include, nothing will be enabled - these would be no sleeve and facing used for such
        Dim bEnabled As Boolean

        ' Only the garment-style check and neckline 22 near the end clear this flag, and it is
        ' applied to the list box once, after all the resets have run.
        bEnabled = True                 ' -- Default state is True, "GOOD TO GO"

        ' Any exception is handed to GeneralError and the method returns, so the list may be left
        ' partly filled and the records partly updated.
        Try

            ' Clearing first means each call rebuilds the list from nothing; without it, names
            ' from an earlier garment would stay in the list and be added again as duplicates.
            lstSleeveStyles.Items.Clear()

            '*************** Request from the client
            If udtStyle.SleeveStyle = 20 And Not udtStyleText.UStyle = "Caftan" And _
                    Not udtStyleText.UStyle = "Oversized" And Not udtStyleText.UStyle = "Casual" And _
                    Not udtStyleText.UStyle = "Casual Shirt" And Not udtStyleText.UStyle = "Oversized Shirt" _
                    And Not udtStyleText.UStyle = "Hoodie" And Not udtStyleText.UStyle = "Straight Arm" Then
                ' Each of the five checks that start here handles one special sleeve code that is
                ' kept only for the garment styles it names. Otherwise the code becomes 0 with the
                ' text "No Sleeve", and gdCapDiff is zeroed so no cap value is carried along.
                ' Example: code 20 with UStyle "Dress Shirt" becomes 0.
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 24 is kept only for "Peasant"; the armhole type 9 branch below is what sets it.
            If udtStyle.SleeveStyle = 24 And Not udtStyleText.UStyle = "Peasant" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 22 is kept only for "Dolman" or "Poncho"; the armhole type 7 branch below sets
            ' it.
            If udtStyle.SleeveStyle = 22 And Not udtStyleText.UStyle = "Dolman" And _
                    Not udtStyleText.UStyle = "Poncho" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 21 is kept only for "Raglan" or "Warm Up"; the armhole type 6 branch below sets
            ' it.
            If udtStyle.SleeveStyle = 21 And Not udtStyleText.UStyle = "Raglan" _
                And Not udtStyleText.UStyle = "Warm Up" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If
            ' Code 23 is kept only for "Kimono". These resets run before the armhole Select, so
            ' for armhole types 6 to 9 the code is set again below. Example: armhole 8 with UStyle
            ' "Classic Vest" goes from 23 to 0 here and back to 23 in that branch.
            If udtStyle.SleeveStyle = 23 And Not udtStyleText.UStyle = "Kimono" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If


            ' The armhole type decides which names enter the list, and within each branch the
            ' order of the Add calls is the order the user sees.
            Select Case udtStyle.ArmholeType
                Case 2

                    Select Case udtStyleText.UStyle ' -- set when user selects a garment
                        ' "Side Placket" gets only three entries and never Facing, even on armhole
                        ' type 2.
                        Case "Side Placket"

                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Set In", cnValue)
                        Case Else
                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            ' "Dress Shirt" and "Strapped" match an empty Case, so they skip
                            ' Facing; every other style gets Facing between No Sleeve and Binding.
                            Select Case udtStyleText.UStyle ' to see if a strapped neckline is selected we no longer offer fold down
                                Case "Dress Shirt", "Strapped"
                                Case Else
                                    lstSleeveStyles.Items.Add("Facing", cnValue)
                            End Select
                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Set In", cnValue)
                            lstSleeveStyles.Items.Add("Split", cnValue)
                            lstSleeveStyles.Items.Add("Darted Split", cnValue)
                            lstSleeveStyles.Items.Add("Fit/Flare", cnValue)

                            lstSleeveStyles.Items.Add("Shaped Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Mock Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Bell", cnValue)
                            lstSleeveStyles.Items.Add("Bishop", cnValue)
                            lstSleeveStyles.Items.Add("Full Cap", cnValue)
                            lstSleeveStyles.Items.Add("Pleated", cnValue)
                            lstSleeveStyles.Items.Add("Slit", cnValue)
                            lstSleeveStyles.Items.Add("2-Piece Curved", cnValue)
                            lstSleeveStyles.Items.Add("3-Piece Curved", cnValue)
                            lstSleeveStyles.Items.Add("Flared Gored", cnValue)

                            lstSleeveStyles.Items.Add("Ruched", cnValue)
                            lstSleeveStyles.Items.Add("Shirred", cnValue)
                            lstSleeveStyles.Items.Add("Center Placket", cnValue)
                    End Select
                Case 3
                    ' Armhole type 3 gets the same eleven entries whatever the garment style.
                    lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                    lstSleeveStyles.Items.Add("Facing", cnValue)
                    lstSleeveStyles.Items.Add("Binding", cnValue)
                    lstSleeveStyles.Items.Add("Set In", cnValue)
                    lstSleeveStyles.Items.Add("Split", cnValue)
                    lstSleeveStyles.Items.Add("Darted Split", cnValue)
                    lstSleeveStyles.Items.Add("Full Cap", cnValue)
                    lstSleeveStyles.Items.Add("Pleated", cnValue)
                    lstSleeveStyles.Items.Add("Fit/Flare", cnValue)
                    lstSleeveStyles.Items.Add("Slit", cnValue)
                    lstSleeveStyles.Items.Add("Center Placket", cnValue)
                Case 4
                    ' Armhole type 4 gives at most three entries; "Pinafore Vest" loses Facing and
                    ' is left with No Sleeve and Binding.
                    lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                    If Not udtStyleText.UStyle = "Pinafore Vest" Then
                        lstSleeveStyles.Items.Add("Facing", cnValue)
                    End If
                    lstSleeveStyles.Items.Add("Binding", cnValue)
                Case 5 ' -- armhole 5 is favored by hoodies
                    ' For "Hoodie" only No Sleeve and Oversized are offered; other styles on this
                    ' armhole also get Binding.
                    lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                    If Not udtStyleText.UStyle = "Hoodie" Then  ' -- Change 8/26/19
                        lstSleeveStyles.Items.Add("Binding", cnValue)
                    End If
                    lstSleeveStyles.Items.Add("Oversized", cnValue)

                    '*************** Request from the client
                    If udtStyle.SleeveStyle = 20 And Not udtStyleText.UStyle = "Caftan" And _
                          Not udtStyleText.UStyle = "Oversized" And Not udtStyleText.UStyle = "Casual" And _
                          Not udtStyleText.UStyle = "Casual Shirt" And Not udtStyleText.UStyle = "Oversized Shirt" _
                          And Not udtStyleText.UStyle = "Hoodie" And Not udtStyleText.UStyle = "Straight Arm" Then
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0

                    End If
                Case 6
                    ' Armhole type 6 forces code 21 and the name "Raglan" over whatever was chosen
                    ' before. The "Raglan" garment is offered only raglan variants, and the
                    ' variant shown as selected comes from RaglanStyle at the end.
                    udtStyle.SleeveStyle = 21
                    udtStyleText.SleeveStyle = "Raglan" ' -- the sleeve style must be named
                    Select Case udtStyleText.UStyle
                        Case "Raglan"
                            lstSleeveStyles.Items.Add("One Piece", cnValue)
                            lstSleeveStyles.Items.Add("Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("No Dart", cnValue)
                        Case Else
                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            lstSleeveStyles.Items.Add("Facing", cnValue)
                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Set In", cnValue)
                            lstSleeveStyles.Items.Add("Cap", cnValue)
                            lstSleeveStyles.Items.Add("Short Cap", cnValue)
                            lstSleeveStyles.Items.Add("Bell", cnValue)
                            lstSleeveStyles.Items.Add("Bishop", cnValue)
                            lstSleeveStyles.Items.Add("Split", cnValue)
                            lstSleeveStyles.Items.Add("Darted Split", cnValue)
                            lstSleeveStyles.Items.Add("Pleated", cnValue)
                            lstSleeveStyles.Items.Add("Center Placket", cnValue)
                            lstSleeveStyles.Items.Add("Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Overarm Seam", cnValue)
                    End Select
                Case 7
                    ' Armhole type 7 forces code 22 and the name "Dolman"; the "Dolman" garment
                    ' gets just Rounded and Squared, and any other garment gets the general list.
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman" ' -- the sleeve style must be named
                    Select Case udtStyleText.UStyle
                        Case "Dolman"
                            lstSleeveStyles.Items.Add("Rounded", cnValue)
                            lstSleeveStyles.Items.Add("Squared", cnValue)
                        Case Else
                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            lstSleeveStyles.Items.Add("Facing", cnValue)
                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Set In", cnValue)
                            lstSleeveStyles.Items.Add("Cap", cnValue)
                            lstSleeveStyles.Items.Add("Short Cap", cnValue)
                            lstSleeveStyles.Items.Add("Bell", cnValue)
                            lstSleeveStyles.Items.Add("Bishop", cnValue)
                            lstSleeveStyles.Items.Add("Split", cnValue)
                            lstSleeveStyles.Items.Add("Darted Split", cnValue)
                            lstSleeveStyles.Items.Add("Pleated", cnValue)
                            lstSleeveStyles.Items.Add("Center Placket", cnValue)
                            lstSleeveStyles.Items.Add("Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Overarm Seam", cnValue)
                    End Select
                Case 8
                    ' Armhole type 8 works like type 7 but with code 23 and "Kimono". At the end
                    ' both codes take their selection from KimonoStyle.
                    udtStyle.SleeveStyle = 23
                    udtStyleText.SleeveStyle = "Kimono" ' -- the sleeve style must be named
                    Select Case udtStyleText.UStyle
                        Case "Kimono"
                            lstSleeveStyles.Items.Add("Rounded", cnValue)
                            lstSleeveStyles.Items.Add("Squared", cnValue)
                        Case Else
                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            lstSleeveStyles.Items.Add("Facing", cnValue)
                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Set In", cnValue)
                            lstSleeveStyles.Items.Add("Cap", cnValue)
                            lstSleeveStyles.Items.Add("Short Cap", cnValue)
                            lstSleeveStyles.Items.Add("Bell", cnValue)
                            lstSleeveStyles.Items.Add("Bishop", cnValue)
                            lstSleeveStyles.Items.Add("Split", cnValue)
                            lstSleeveStyles.Items.Add("Darted Split", cnValue)
                            lstSleeveStyles.Items.Add("Pleated", cnValue)
                            lstSleeveStyles.Items.Add("Center Placket", cnValue)
                            lstSleeveStyles.Items.Add("Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Overarm Seam", cnValue)
                    End Select
                Case 9
                    ' No Add call runs in this branch, so the list stays empty after the Clear
                    ' above, while the sleeve code and name are still forced to 24 and "Peasant".
                    udtStyle.SleeveStyle = 24  ' -- no sleeve exists, the sleeve is the skirt
                    udtStyleText.SleeveStyle = "Peasant"

                Case Else
                    ' Armhole types not listed above, including 0 and 1, land here and get the
                    ' longest list.
                    Select Case udtStyleText.UStyle
                        Case "Off Shoulder"
                            ' "Off Shoulder" is limited to four entries, two of them off-shoulder
                            ' variants.
                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Off Shoulder", cnValue)
                            lstSleeveStyles.Items.Add("Full Off Shoulder", cnValue)
                        Case Else
                            lstSleeveStyles.Items.Add("No Sleeve", cnValue)
                            Select Case udtStyleText.UStyle ' to see if a strapped neckline is selected we no longer offer fold down
                                Case "Dress Shirt", "Strapped"
                                Case Else
                                    ' When FDarts is 10, Facing is left out here. The same FDarts
                                    ' value later also turns sleeve code 1 into No Sleeve, so both
                                    ' changes go together.
                                    If Not udtStyle.FDarts = 10 Then
                                        lstSleeveStyles.Items.Add("Facing", cnValue)
                                    End If
                            End Select

                            lstSleeveStyles.Items.Add("Binding", cnValue)
                            lstSleeveStyles.Items.Add("Set In", cnValue)
                            lstSleeveStyles.Items.Add("Darted Cap", cnValue)
                            lstSleeveStyles.Items.Add("Petal", cnValue)

                            lstSleeveStyles.Items.Add("Bell", cnValue)
                            lstSleeveStyles.Items.Add("Bishop", cnValue)
                            lstSleeveStyles.Items.Add("Split", cnValue)
                            lstSleeveStyles.Items.Add("Darted Split", cnValue)
                            lstSleeveStyles.Items.Add("Full Cap", cnValue)
                            ' Cut On Cap is hidden for garment type 4, for the "Yoked" style and
                            ' for necklines 20, 21 and 23. All five conditions must hold for it to
                            ' be added.
                            If Not giGarmentType = 4 And Not udtStyle.FNeckline = 23 And _
                                        Not udtStyleText.UStyle = "Yoked" And Not udtStyle.FNeckline = 20 And _
                                        Not udtStyle.FNeckline = 21 Then
                                lstSleeveStyles.Items.Add("Cut On Cap", cnValue)
                            End If
                            lstSleeveStyles.Items.Add("Short Cap", cnValue)
                            lstSleeveStyles.Items.Add("Puffed Cap", cnValue)
                            lstSleeveStyles.Items.Add("Puff", cnValue)
                            If Not udtStyleText.UStyle = "One Shoulder" Then  ' one shoulder can't have a cape due to
                                lstSleeveStyles.Items.Add("Cape", cnValue)          ' fabric shifting on falling off the shoulder.
                            End If
                            lstSleeveStyles.Items.Add("Cowl", cnValue)
                            lstSleeveStyles.Items.Add("Pleated", cnValue)
                            lstSleeveStyles.Items.Add("Center Placket", cnValue)
                            lstSleeveStyles.Items.Add("Slit", cnValue)
                            lstSleeveStyles.Items.Add("Circle", cnValue)
                            lstSleeveStyles.Items.Add("Offset Circle", cnValue)
                            lstSleeveStyles.Items.Add("Half Circle", cnValue)
                            lstSleeveStyles.Items.Add("Leg O Mutton", cnValue)
                            lstSleeveStyles.Items.Add("Juliet", cnValue)
                            lstSleeveStyles.Items.Add("Juliet Pointed", cnValue)
                            lstSleeveStyles.Items.Add("Ruched", cnValue)
                            lstSleeveStyles.Items.Add("Shirred", cnValue)
                            lstSleeveStyles.Items.Add("Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Shaped Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Mock Two Piece", cnValue)
                            lstSleeveStyles.Items.Add("Overarm Seam", cnValue)
                            lstSleeveStyles.Items.Add("Lantern", cnValue)
                            lstSleeveStyles.Items.Add("Ruffle", cnValue)
                            lstSleeveStyles.Items.Add("Flange", cnValue)
                            lstSleeveStyles.Items.Add("Short Flange", cnValue)
                            lstSleeveStyles.Items.Add("Fit/Flare", cnValue)
                            lstSleeveStyles.Items.Add("2-Piece Curved", cnValue)
                            lstSleeveStyles.Items.Add("3-Piece Curved", cnValue)
                            lstSleeveStyles.Items.Add("Flared Gored", cnValue)

                            ' The off-shoulder entries go last, after all the sleeve shapes, in
                            ' the general list.
                            lstSleeveStyles.Items.Add("Off Shoulder", cnValue)
                            lstSleeveStyles.Items.Add("Full Off Shoulder", cnValue)

                    End Select

            End Select

            ' These garment-style rules run after the list is built, so they change only the
            ' stored sleeve state or the enabled flag, never which names are listed.
            Select Case udtStyleText.UStyle  ' This conserves the property types our engineers eliminated that are now needed
                Case "One Shoulder"
                    ' For "One Shoulder", code 45 is turned into No Sleeve and gdCapDiff is
                    ' zeroed, just like the earlier resets.
                    If udtStyle.SleeveStyle = 45 Then
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                    End If
                Case "Bias Cut Slip", "Kimono Robe", "Chemise", "Overalls", _
                     "Bib Top", "Tie Top", "Strapless", "Victorian", "Bustier", _
                     "Classic Vest", "Bolero Vest", "Sundress", "Halter", _
                    "Peasant", "Pinafore Vest", "Poncho", "Warm Up", "Shrug", "Cape", _
                    "Capelet", "Swing Cape", "Layered Cape", "Deco Cape", "Pleated Capelet", _
                    "Petal Capelet", "Evening Cloak", "Hooded Wrap", "Crossover Wrap"  ' -- no neckline option so no facing
                    ' The list is still filled for these styles but shown disabled, so the sleeve
                    ' chosen above cannot be changed by the user.
                    bEnabled = False
            End Select
            ' edit added 1-28-2024 for darted facing necklines
            If udtStyle.FDarts = 10 Then
                ' Only code 1 is reset under FDarts 10; any other sleeve code is left alone.
                If udtStyle.SleeveStyle = 1 Then
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    gdCapDiff = 0
                End If
            End If
            ' end of edit
            Select Case udtStyle.FNeckline ' -- technical exclusions by neckline
                Case 22
                    ' Neckline 22 runs after every rule above, so it overrides them all. It
                    ' disables the list and forces No Sleeve even where armhole types 6 to 9 had
                    ' set a code.
                    bEnabled = False
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    gdCapDiff = 0
                Case 23
                    If udtStyle.SleeveStyle = 27 Then  ' 27 offers a dangling sleeve and means when you add shoulder pieces, use more fabric
                        ' Neckline 23 clears only code 27. Any other sleeve stays, and the list
                        ' stays enabled unless the garment-style check disabled it.
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                    End If
            End Select
            '' Enable the sleeve styles listbox
            lstSleeveStyles.Enabled = bEnabled

            ' ' This is a clever way to get genuine styles names back on the user interface.
            Select Case udtStyle.SleeveStyle
                ' Raglan sleeves are reselected by their variant name from RaglanStyle instead of
                ' SleeveStyle, which the armhole 6 branch sets to "Raglan".
                Case 21 ' raglan
                    lstSleeveStyles.SelectedItem = udtStyleText.RaglanStyle
                ' Dolman and Kimono share one stored variant name, KimonoStyle, so switching
                ' between the two keeps the same Rounded or Squared choice.
                Case 22, 23
                    lstSleeveStyles.SelectedItem = udtStyleText.KimonoStyle
                Case Else
                    ' Each reset above writes "No Sleeve" alongside code 0, so after a reset this
                    ' reselects the No Sleeve entry in every branch that lists it.
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            End Select

        Catch ex As Exception
            ' The name is read by reflection, so GeneralError reports the method that failed
            ' without a hard-coded string.
            Dim sModuleName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' The error is reported here and not rethrown, so the caller carries on with whatever
            ' list contents and style state had been reached.
            GeneralError(sModuleName, ex)
            Exit Sub
        End Try

    End Sub


End Module
