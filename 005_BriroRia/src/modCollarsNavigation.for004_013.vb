' modCollarsNavigation routines of modCollarsNavigation.vb that 004, 013 also compile each (linked).

Partial Module modCollarsNavigation

    ''' <summary>
    ''' This rebuilds the infant collar list from udtStyle.FNeckline, with udtStyle.UClosure
    ''' deciding one entry. It then reselects the stored collar name. It writes only to
    ''' lstCollarStyles.
    ''' </summary>
    Friend Sub LoadInfantCollarsListBox()

        Dim iImageIndex As Integer = 3
        Dim bEnabled As Boolean = True

        Select Case udtStyle.FNeckline

            Case 1  'Dress
                ' Only FNeckline 1 and 3 clear and refill the list. For any other value the items
                ' from the previous load stay in place. With UClosure = 0 this branch adds 13
                ' entries, otherwise 12, because Turtleneck is left out.
                lstCollarStyles.Items.Clear()
                lstCollarStyles.Items.Add("No Collar", iImageIndex)
                lstCollarStyles.Items.Add("Binding", iImageIndex)
                lstCollarStyles.Items.Add("Shirt", iImageIndex)
                lstCollarStyles.Items.Add("Knit Band", iImageIndex)
                lstCollarStyles.Items.Add("Gathered", iImageIndex)
                If udtStyle.UClosure = 0 Then lstCollarStyles.Items.Add("Turtleneck", iImageIndex)
                lstCollarStyles.Items.Add("Ribbing", iImageIndex)
                lstCollarStyles.Items.Add("Ruffle", iImageIndex)
                lstCollarStyles.Items.Add("Flounce", iImageIndex)
                lstCollarStyles.Items.Add("Flat", iImageIndex)
                lstCollarStyles.Items.Add("Peter Pan", iImageIndex)
                lstCollarStyles.Items.Add("Square", iImageIndex)
                lstCollarStyles.Items.Add("Fitted Hood", iImageIndex)

            Case 3  'Neckline
                lstCollarStyles.Items.Clear()
                lstCollarStyles.Items.Add("No Collar", iImageIndex)
                lstCollarStyles.Items.Add("Sailor", iImageIndex)
                lstCollarStyles.Items.Add("Ribbing", iImageIndex)
                lstCollarStyles.Items.Add("Flounce", iImageIndex)

        End Select
        ' A second pass decides whether the list is enabled, apart from its content. For 2, 5 or 6
        ' the list keeps its old items but is disabled, and every other value leaves it enabled.
        Select Case udtStyle.FNeckline
            Case 2, 5, 6
                bEnabled = False
        End Select
        lstCollarStyles.Enabled = bEnabled

        ' This runs after the rebuild, so the stored name is matched against the new items. A name
        ' the current neckline does not offer, such as Turtleneck once UClosure is nonzero, is not
        ' among them.
        lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

    End Sub

    ''' <summary>
    ''' This is the toddler form of the infant list builder, with a wider Neckline list and an extra
    ''' Lapel case (11). It also hides Fitted Hood when UClosure is 6.
    ''' </summary>
    Friend Sub LoadToddlerCollarsListBox()

        Dim iImageIndex As Integer = 3
        Dim bEnabled As Boolean = True

        Select Case udtStyle.FNeckline

            Case 1  'Dress
                lstCollarStyles.Items.Clear()
                lstCollarStyles.Items.Add("No Collar", iImageIndex)
                lstCollarStyles.Items.Add("Binding", iImageIndex)
                lstCollarStyles.Items.Add("Shirt", iImageIndex)
                lstCollarStyles.Items.Add("Knit Band", iImageIndex)
                lstCollarStyles.Items.Add("Gathered", iImageIndex)
                If udtStyle.UClosure = 0 Then lstCollarStyles.Items.Add("Turtleneck", iImageIndex)
                lstCollarStyles.Items.Add("Ribbing", iImageIndex)
                lstCollarStyles.Items.Add("Ruffle", iImageIndex)
                lstCollarStyles.Items.Add("Flounce", iImageIndex)
                lstCollarStyles.Items.Add("Flat", iImageIndex)
                lstCollarStyles.Items.Add("Peter Pan", iImageIndex)
                lstCollarStyles.Items.Add("Square", iImageIndex)
                ' Fitted Hood is dropped only for UClosure 6, while Turtleneck above needs
                ' UClosure to be exactly 0. With UClosure 6 the Dress list has 11 entries.
                If Not udtStyle.UClosure = 6 Then lstCollarStyles.Items.Add("Fitted Hood", iImageIndex)

            Case 3 'Neckline
                lstCollarStyles.Items.Clear()
                lstCollarStyles.Items.Add("No Collar", iImageIndex)
                lstCollarStyles.Items.Add("Shirt", iImageIndex)
                lstCollarStyles.Items.Add("Sailor", iImageIndex)
                lstCollarStyles.Items.Add("Ribbing", iImageIndex)
                lstCollarStyles.Items.Add("Flounce", iImageIndex)

            Case 11  'Lapel
                lstCollarStyles.Items.Clear()
                lstCollarStyles.Items.Add("Notched", iImageIndex)
                lstCollarStyles.Items.Add("Revere", iImageIndex)

        End Select
        Select Case udtStyle.FNeckline
            Case 2, 5, 6
                bEnabled = False
            ' For the Lapel neckline the code also enables cmbCollar and forces collar code 26
            ' with the text "Notched", overwriting any earlier choice. Because this comes before
            ' the SelectedItem line below, "Notched" is always the entry selected for FNeckline
            ' 11.
            Case 11
                cmbCollar.Enabled = True
                udtStyle.CollarStyle = 26
                udtStyleText.CollarStyle = "Notched"
        End Select
        lstCollarStyles.Enabled = bEnabled

        lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

    End Sub

    ''' <summary>
    ''' This enables the collar combo boxes for the current udtStyle.CollarStyle code. cmbCollar and
    ''' the band height/width pair are switched on by different sets of codes.
    ''' </summary>
    Friend Sub EnableInfantCollarSettings()

        Select Case udtStyle.CollarStyle
            Case 2, 5, 8, 9,
                12, 13, 14, 15,
                29, 35, 38
                ' This branch touches only cmbCollar, so the two band boxes keep whatever Enabled
                ' state they already had. Code 16 likewise leaves cmbCollar as it was. Only Case
                ' Else resets all three.
                cmbCollar.Enabled = True
            Case 16
                cmbCollarBandHeight.Enabled = True
                cmbCollarBandWidth.Enabled = True
            Case Else
                cmbCollar.Enabled = False
                cmbCollarBandHeight.Enabled = False
                cmbCollarBandWidth.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' This uses the same enabling scheme as the infant version without code 38. Its first branch
    ''' also disables the band boxes, and a second pass restricts closures for collar code 19.
    ''' </summary>
    Friend Sub EnableToddlerCollarSettings()

        Select Case udtStyle.CollarStyle
            Case 2, 5, 8, 9,
                12, 13, 14,
                15, 29, 35
                cmbCollar.Enabled = True
                cmbCollarBandHeight.Enabled = False
                cmbCollarBandWidth.Enabled = False
            Case 16
                cmbCollarBandHeight.Enabled = True
                cmbCollarBandWidth.Enabled = True
            Case Else
                cmbCollar.Enabled = False
                cmbCollarBandHeight.Enabled = False
                cmbCollarBandWidth.Enabled = False
        End Select

        ' Collar code 19 disables closure buttons 4 and 6, and nothing here enables them again for
        ' other codes.
        Select Case udtStyle.CollarStyle
            Case 19
                UClosureBtns(6).Enabled = False
                UClosureBtns(4).Enabled = False
                ' If the current closure is one of the two just disabled, both UClosure and
                ' BClosure drop to 0 and "No Closure". UClosure is reset before it is used as the
                ' index, so button 0 is the one that gets checked.
                Select Case udtStyle.UClosure
                    Case 4, 6
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                        udtStyle.BClosure = 0
                        udtStyleText.BClosure = "No Closure"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                End Select
        End Select

    End Sub

End Module
