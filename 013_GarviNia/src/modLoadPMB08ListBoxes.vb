''' <summary>
''' Fills the option lists held in modGlobalControls with the text entries allowed for the garment
''' currently described in modStructures. The lists are main styles, skirts, front and back darts,
''' collars, front and back necklines, sleeves, cuffs and sleeve treatments. Every loader clears its
''' list and then adds entries chosen by Select Case on numeric codes in udtStyle, on the style name
''' in udtStyleText.UStyle, and for darts on udtSetting.ShoulderLength. Several loaders also write
''' back into udtStyle and udtStyleText (sleeve style, sleeve cuff, sleeve treatment), so a list
''' loaded later reads the changed values. Only the collar, sleeve and cuff loaders catch
''' exceptions, reporting them with the method name to modErrorCodes.GeneralError; the other loaders
''' let errors reach their caller.
''' </summary>
Module modLoadPMB08ListBoxes
    ''' <summary>
    ''' Rebuilds the main style list in three groups, each added with its own integer (0, 1 and 2)
    ''' as the second Add argument. The group integer is held in iStyle and changed between groups,
    ''' so moving an entry into another group also changes the integer it is added with. The list
    ''' gets ten blouse entries, eight dress and tunic entries and eleven pants entries, 29 in all,
    ''' in the order shown. These strings are the values the other loaders compare
    ''' udtStyleText.UStyle against, so a change to any spelling here must be made in every matching
    ''' Case label too.
    ''' </summary>
    Friend Sub LoadPMB08StylesListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads the available main styles into their control.
        '
        Dim iStyle As Integer

        'Clear listbox
        modGlobalControls.lstMainStyles.Items.Clear()

        'Blouses
        iStyle = 0
        ' Every entry in this first group is added with iStyle = 0. Names such as "Sari Blouse
        ' Classic", "Sari Blouse Halter" and the three Katori blouses are matched by name in the
        ' dart, collar, neckline and sleeve loaders below.
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse Classic", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse Halter", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse Off Shoulder", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse One Shoulder", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse Overlapped", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse Strapless", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Sari Blouse Sundress", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Katori Blouse Single", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Katori Blouse Double", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Katori Blouse Center", iStyle)

        'Dresses and tunics
        iStyle = 1
        ' Second group, added with iStyle = 1. "Kaftan 1", "Kaftan 2" and "Kaftan One Shoulder"
        ' reappear in the sleeve loader, which disables the sleeve list for them.
        modGlobalControls.lstMainStyles.Items.Add("Anarkali", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Kaftan 1", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Kaftan 2", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Kaftan Asymmetrical", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Kaftan One Shoulder", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Kameez Tunic", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Kurti", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Lehenga Skirt", iStyle)

        'Pants
        iStyle = 2
        ' Third group, added with iStyle = 2. Every name in it is also listed in the sleeve
        ' loader, so choosing any of these styles leaves the sleeve list disabled.
        modGlobalControls.lstMainStyles.Items.Add("Afghan Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Churidaar Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Dhoti Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Harem Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Leggings", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Patiala Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Pegged Harem Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Salwaar Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Slim Harem Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Tulip Pants", iStyle)
        modGlobalControls.lstMainStyles.Items.Add("Yoked Harem Pants", iStyle)

    End Sub

    ''' <summary>
    ''' Rebuilds the skirt list with six fixed entries, all added with the same integer 4. Unlike
    ''' the other loaders it reads no shared state, so its content never depends on the current
    ''' style, neckline or settings. The list is cleared first, so calling it again gives the same
    ''' six entries rather than twelve.
    ''' </summary>
    Friend Sub LoadPMB08SkirtStylesListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads the available skirt styles into their control.
        '
        Const iSkirt As Integer = 4

        'Clear listbox
        modGlobalControls.lstSkirtStyles.Items.Clear()

        'Skirts
        modGlobalControls.lstSkirtStyles.Items.Add("Classic", iSkirt)
        modGlobalControls.lstSkirtStyles.Items.Add("Circle", iSkirt)
        modGlobalControls.lstSkirtStyles.Items.Add("Gathered", iSkirt)
        modGlobalControls.lstSkirtStyles.Items.Add("Gored", iSkirt)
        modGlobalControls.lstSkirtStyles.Items.Add("Handkerchief", iSkirt)
        modGlobalControls.lstSkirtStyles.Items.Add("Panel", iSkirt)

    End Sub

    ''' <summary>
    ''' Rebuilds the front dart list from two pieces of shared state: the front neckline code
    ''' udtStyle.FNeckline, checked first, and the style name udtStyleText.UStyle, checked second.
    ''' Both must already hold the current selection when this runs. For styles without their own
    ''' Case, the shoulder length setting picks between two fallback lists. Exceptions are not
    ''' caught here.
    ''' </summary>
    Friend Sub LoadPMB08FrontDartsListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads available front darts into their controls.
        '
        Const iDart As Integer = 6

        'Clear listbox
        modGlobalControls.lstFrontDarts.Items.Clear()

        ' The neckline test comes before the style test, so neckline codes 22 and 23 override any
        ' style-specific dart list.
        Select Case modStructures.udtStyle.FNeckline

            ' For neckline 22 or 23 every style gets the same six entries, including "No Darts"
            ' and "French". "French" is offered only on this path. For example, "Sari Blouse
            ' Sundress" with FNeckline 22 shows six entries rather than its usual two.
            Case 22, 23
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("No Darts", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("French", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Three Darts", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Four Darts", iDart)

                ' Returning here keeps the style-based Select below from appending a second set of
                ' darts to the six just added.
                Exit Sub

        End Select

        ' Style names are compared exactly as they appear in the main style list. A style without
        ' its own Case, such as "Katori Blouse Single" or "Kurti", falls through to the Case Else
        ' that uses ShoulderLength.
        Select Case modStructures.udtStyleText.UStyle

            ' Both styles share the longest style-specific set, eight entries. Of the entries
            ' offered on any path, it leaves out "No Darts", "French", "Waist" and "Center
            ' Princess". None of the style-specific lists offer "No Darts"; only the neckline
            ' override and the fallback do.
            Case "Sari Blouse Classic", "Anarkali"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Shoulder", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Shoulder Princess", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye Princess", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Princess Panel", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Three Darts", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Four Darts", iDart)

            ' Four entries: side, armscye princess and the multi-dart options, with no plain
            ' shoulder or armscye dart. The same four are loaded for "Sari Blouse Off Shoulder".
            Case "Sari Blouse Halter"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye Princess", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Three Darts", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Four Darts", iDart)

            ' Five entries: the three single darts plus three and four darts, with no princess
            ' seams.
            Case "Sari Blouse One Shoulder"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Shoulder", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Three Darts", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Four Darts", iDart)

            ' Smallest style-specific set, two entries; the neckline override above can still
            ' replace it.
            Case "Sari Blouse Sundress"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Three Darts", iDart)

            ' Same four entries as the halter case. They are repeated rather than merged into one
            ' Case, so editing one list does not change the other.
            Case "Sari Blouse Off Shoulder"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye Princess", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Three Darts", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Four Darts", iDart)

            ' Three single-dart entries only, with no multi-dart or princess options.
            Case "Sari Blouse Overlapped"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Shoulder", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Armscye", iDart)

            ' Only this style gets "Waist" and "Center Princess", and it gets nothing else.
            ' "Katori Blouse Single" and "Katori Blouse Center" are not listed and reach the
            ' fallback instead.
            Case "Katori Blouse Double"
                'Darts
                modGlobalControls.lstFrontDarts.Items.Add("Waist", iDart)
                modGlobalControls.lstFrontDarts.Items.Add("Center Princess", iDart)

            ' The existing comment speaks of hollow area and collar length, but only
            ' udtSetting.ShoulderLength is tested below.
            Case Else
                'Check for hollow area and collar length
                If modStructures.udtSetting.ShoulderLength > 0 Then
                    modGlobalControls.lstFrontDarts.Items.Add("No Darts", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Shoulder", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Shoulder Princess", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Armscye Princess", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Princess Panel", iDart)
                Else
                    ' This branch also covers a ShoulderLength of exactly zero, the value an unset
                    ' numeric setting would hold.
                    modGlobalControls.lstFrontDarts.Items.Add("No Darts", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Side", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Shoulder", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Armscye", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Shoulder Princess", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Armscye Princess", iDart)
                    modGlobalControls.lstFrontDarts.Items.Add("Princess Panel", iDart)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the back dart list. This runs in the reverse order to the front dart loader: two
    ''' style names are checked first and return early, and only then is the back neckline code
    ''' udtStyle.BNeckline used. For every other style the entries depend only on BNeckline and
    ''' udtSetting.ShoulderLength. Exceptions are not caught here.
    ''' </summary>
    Friend Sub LoadPMB08BackDartsListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads available back darts into their controls.
        '
        Const iDart As Integer = 6

        'Clear listbox
        modGlobalControls.lstBackDarts.Items.Clear()

        ' Checking the style first means these two styles keep their short lists whatever back
        ' neckline is selected.
        Select Case modStructures.udtStyleText.UStyle

            Case "Sari Blouse Overlapped"
                'Darts
                modGlobalControls.lstBackDarts.Items.Add("No Darts", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Shoulder", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Armscye", iDart)

                ' Without this return the BNeckline Select below would append a second group of
                ' darts to these three.
                Exit Sub

            Case "Sari Blouse Off Shoulder"
                'Darts
                modGlobalControls.lstBackDarts.Items.Add("No Darts", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Armscye Princess", iDart)

                ' Off shoulder gets only "No Darts" and "Armscye Princess", independent of
                ' neckline and shoulder length.
                Exit Sub

        End Select

        ' The codes are compared as plain integers. The specific numbers are the only meaning the
        ' code gives them.
        Select Case modStructures.udtStyle.BNeckline

            ' These six codes give five entries with both plain shoulder and armscye darts and
            ' both princess variants. ShoulderLength is ignored on this path, and "Princess Panel"
            ' is not offered.
            Case 2, 3, 4, 5, 6, 41
                'Darts
                modGlobalControls.lstBackDarts.Items.Add("No Darts", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Shoulder", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Armscye", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Shoulder Princess", iDart)
                modGlobalControls.lstBackDarts.Items.Add("Armscye Princess", iDart)

            Case Else
                'Check for hollow area and collar length
                If modStructures.udtSetting.ShoulderLength > 0 Then
                    modGlobalControls.lstBackDarts.Items.Add("No Darts", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Shoulder Princess", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Armscye Princess", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Princess Panel", iDart)
                Else
                    ' Differs from the branch above only by the added "Shoulder" entry, so the two
                    ' lists have to be kept in step when entries change.
                    modGlobalControls.lstBackDarts.Items.Add("No Darts", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Shoulder", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Shoulder Princess", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Armscye Princess", iDart)
                    modGlobalControls.lstBackDarts.Items.Add("Princess Panel", iDart)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the collar list. Two one-shoulder style names get a fixed four-entry list. Every
    ''' other style is handled purely by the front neckline code, with no further style checks.
    ''' Neckline codes not named in any Case leave the list empty after the Clear; for example,
    ''' FNeckline 5 gives a collar list with no entries. Any exception is reported through
    ''' GeneralError rather than raised to the caller.
    ''' </summary>
    Friend Sub LoadPMB08CollarStylesListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure manages the loading of the collar styles listbox
        '
        Const lCollar As Integer = 3
        ' Local copy of udtStyle.FNeckline, read once after the one-shoulder check.
        Dim lNeckline As Integer

        ' The Clear sits inside the Try, so a failure to reach the control is also reported
        ' through GeneralError.
        Try
            'Clear collar listbox
            modGlobalControls.lstCollarStyles.Items.Clear()

            ' Style is tested before neckline, so the two one-shoulder styles get their collar
            ' list whatever neckline code is stored.
            Select Case modStructures.udtStyleText.UStyle

                ' Four entries, with no band or shirt-type collars. "Sari Blouse One Shoulder"
                ' also gets a dart list of its own in the front dart loader.
                Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ruffle", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flounce", lCollar)
                    ' Leaves at once so the neckline Select below cannot add a second set. The Try
                    ' still applies, and nothing after it has to run.
                    Exit Sub

            End Select

            lNeckline = modStructures.udtStyle.FNeckline

            ' Several codes share one list where they are joined in a Case (1 alone; 28 and 56; 3
            ' and 16; the nine-code group). Each list starts with "No Collar". Codes outside these
            ' Cases add nothing, so the control can end up with no entries at all.
            Select Case lNeckline

                ' Largest collar list, 22 entries. It is the one list with "Cut On Band", "Tab"
                ' and "Henley".
                Case 1 ' High

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Convertible", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Shirt", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mandarin", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Cut On Band", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Nehru", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Wing Tip", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Stand/Fall", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Darted", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Pleated", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Gathered", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Knit Band", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mock Turtleneck", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flat", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Peter Pan", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Square", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ribbing", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ruffle", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flounce", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Tab", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Henley", lCollar)

                ' Fourteen entries. This is the one list with "WrappedTie", and unlike code 1 it
                ' has no "Binding".
                Case 28, 56 ' High Boat

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Convertible", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Shirt", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mandarin", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Nehru", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Wing Tip", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Knit Band", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Darted", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Pleated", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Gathered", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Stand/Fall", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("WrappedTie", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ruffle", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flounce", lCollar)

                ' Seventeen entries. The Vee collar variants, "Italian" and "Sailor" are offered
                ' only for these two codes.
                Case 3, 16 ' Straight Across

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Convertible", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Shirt", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mandarin", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Nehru", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Wing Tip", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Stand/Fall", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flounce", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ribbing", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Italian", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Vee Neck", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Vee Notched", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Vee Star", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Vee Wing", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Vee Clover", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Sailor", lCollar)

                ' Six entries; "Scoop Neck" is offered only here.
                Case 2 ' Scoop

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Scoop Neck", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ribbing", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ruffle", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flounce", lCollar)

                ' Three entries; "Boat Neck" is offered only here.
                Case 4 ' Boat

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Boat Neck", lCollar)

                ' Two entries, the shortest neckline-driven list, with no "Binding".
                Case 6 ' Square

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Square Neck", lCollar)

                ' Four entries, all band or finishing types rather than shaped collars.
                Case 33 ' V -Square

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ribbing", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mock Turtleneck", lCollar)

                ' Eighteen entries. This is the only list that includes "Sport".
                Case 30 ' V-Scoop

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Convertible", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Shirt", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mandarin", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Nehru", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Wing Tip", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Stand/Fall", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Sport", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Darted", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Pleated", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Gathered", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Knit Band", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mock Turtleneck", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flat", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Square", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Peter Pan", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Ruffle", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Flounce", lCollar)

                ' Nine codes share this thirteen-entry list of band and shirt-type collars. It has
                ' none of the ruffle, flounce or flat collars.
                Case 9, 10, 18, 42, 43, 46, 47, 52, 55

                    'Collars
                    modGlobalControls.lstCollarStyles.Items.Add("No Collar", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Binding", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Convertible", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Shirt", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mandarin", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Nehru", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Wing Tip", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Knit Band", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Stand/Fall", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Mock Turtleneck", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Darted", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Pleated", lCollar)
                    modGlobalControls.lstCollarStyles.Items.Add("Gathered", lCollar)

            End Select

        Catch ex As Exception

            ' The method name is read through reflection at run time, so GeneralError receives the
            ' real method name without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the front neckline list by style name only; no numeric code is read here. Each
    ''' style with its own Case gets a fixed list and returns. Every other name, including one that
    ''' matches no known style, gets the full list in Case Else. Exceptions are not caught.
    ''' </summary>
    Friend Sub LoadPMB08FrontNecklinesListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads the appropriate necklines into their control.
        '
        Const iNeckline As Integer = 6

        'Clear listbox
        modGlobalControls.lstFNeckStyles.Items.Clear()

        ' The names must match the main style list exactly; a mismatch quietly gives that style
        ' the full Case Else list.
        Select Case modStructures.udtStyleText.UStyle

            ' Both Katori styles get four entries. The three Katori styles are treated separately
            ' here, while in the front dart loader only "Katori Blouse Double" has its own Case.
            Case "Katori Blouse Single", "Katori Blouse Double"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Taj", iNeckline)

                ' The Select is the last statement, so each Exit Sub here ends the method just as
                ' reaching End Select would.
                Exit Sub

            ' Three entries; "Sabrina" appears here and in Case Else but in no other
            ' style-specific list.
            Case "Katori Blouse Center"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sabrina", iNeckline)

                Exit Sub

            ' Thirty-three entries. It equals the Case Else list without "Sabrina" and "Tunic".
            Case "Sari Blouse Halter"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Jeweled Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Vee Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diamond", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Stepped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Taj", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Bell", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Shelley", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diagonal Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Double Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Heart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Inverted Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Open Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Oval", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Petal", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Plunge", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Up Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Rounded Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scalloped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Star", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Teardrop", iNeckline)

                Exit Sub

            ' Two entries: "Straight Vee" and "Straight".
            Case "Sari Blouse Sundress"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight", iNeckline)

                Exit Sub

            ' Two entries. The back neckline loader gives this style the same two names, so front
            ' and back offer matching choices.
            Case "Sari Blouse Off Shoulder"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)

                Exit Sub

            ' Fourteen entries: round, vee, square and notched shapes, with no boat or keyhole
            ' shapes.
            Case "Sari Blouse Overlapped"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Jeweled Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Up Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Star", iNeckline)

                Exit Sub

            ' Three entries, the only style-specific list besides the sundress one that offers
            ' "Straight".
            Case "Sari Blouse Strapless"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Straight", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)

                Exit Sub

            ' Both kaftans get the full list minus "Boat", "Vee Boat" and "Sabrina", but they keep
            ' "Tunic".
            Case "Kaftan 1", "Kaftan 2"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Jeweled Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diamond", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Stepped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Taj", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Bell", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Shelley", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diagonal Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Double Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Heart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Inverted Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Open Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Oval", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Petal", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Plunge", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Up Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Rounded Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scalloped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Star", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Teardrop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Tunic", iNeckline)

                Exit Sub

            ' Seventeen entries, the overlapped-blouse set plus boat variants and "Tunic".
            Case "Kaftan Asymmetrical"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Jeweled Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Vee Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Up Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Star", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Tunic", iNeckline)

                Exit Sub

            ' Identical to Case Else except that "Sabrina" is left out.
            Case "Kameez Tunic"

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Jeweled Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Vee Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diamond", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Stepped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Taj", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Bell", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Shelley", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diagonal Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Double Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Heart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Inverted Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Open Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Oval", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Petal", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Plunge", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Up Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Rounded Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scalloped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Star", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Teardrop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Tunic", iNeckline)

                Exit Sub

            ' The default for every name not matched above, such as "Sari Blouse Classic",
            ' "Anarkali", "Kurti" and all the pants styles. "Lehenga Skirt" also lands here.
            ' Thirty-six entries.
            Case Else

                'Necklines
                modGlobalControls.lstFNeckStyles.Items.Add("Jewel", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Jeweled Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Straight Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Vee Boat", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diamond", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Sabrina", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Stepped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Taj", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Bell", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Curved Shelley", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Diagonal Keyhole", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Double Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Heart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Inverted Triangle", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Scoop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Notched Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Open Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Oval", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Petal", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Plunge", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Up Vee", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Pointed Sweetheart", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Rounded Square", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Scalloped", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Star", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Teardrop", iNeckline)
                modGlobalControls.lstFNeckStyles.Items.Add("Tunic", iNeckline)

        End Select

    End Sub

    ''' <summary>
    ''' First puts the stored sleeve style into line with the current style name, then fills the
    ''' list by armhole type, and finally enables or disables the control. Four special sleeve codes
    ''' (20, 21, 22 and 23) are each allowed only for named styles. Otherwise udtStyle.SleeveStyle
    ''' is reset to 0, the text to "No Sleeve" and gdCapDiff to 0. Because it can change
    ''' SleeveStyle, it affects the cuff and treatment loaders if they run afterwards. Any exception
    ''' goes to GeneralError.
    ''' </summary>
    Friend Sub LoadPMB08SleeveStylesListBox()

        ' **********************************************************************************************
        '   PURPOSE:    To load sleeve styles into listbox based on armsye type
        '
        Const lSleeve As Integer = 5       'Index to sleeve styles
        ' Starts enabled. Only the style-name check and the neckline check below can turn it off,
        ' and nothing turns it back on within the call.
        Dim bEnabled As Boolean = True

        Try

            'Clear sleeve listbox
            modGlobalControls.lstSleeveStyles.Items.Clear()

            'Verify style sleeves are consistent
            If modStructures.udtStyle.SleeveStyle = 20 Then
                ' Sleeve code 20 is kept only for the seven style names listed; any other name
                ' resets the sleeve to none.
                Select Case modStructures.udtStyleText.UStyle
                    Case "Caftan", "Oversized", "Casual", "Casual Shirt", "Oversized Shirt", "Hoodie", "Straight Arm"
                        'All is ok
                    Case Else
                        ' The reset writes both the numeric code and its display text, keeping the
                        ' two structures consistent, and zeroes gdCapDiff with them.
                        modStructures.udtStyle.SleeveStyle = 0
                        modStructures.udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                End Select
            End If

            ' After a reset above, SleeveStyle is 0, so this check and the ones after it cannot
            ' fire for the same call. At most one reset happens.
            If modStructures.udtStyle.SleeveStyle = 22 Then ' Dolman
                Select Case modStructures.udtStyleText.UStyle
                    Case "Dolman", "Poncho"
                        'All is ok
                    Case Else
                        modStructures.udtStyle.SleeveStyle = 0
                        modStructures.udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                End Select
            End If

            ' Code 21 survives only for the two names given; any other style name clears it.
            If modStructures.udtStyle.SleeveStyle = 21 Then
                Select Case modStructures.udtStyleText.UStyle
                    Case "Raglan", "Warm Up"
                        'All is ok
                    Case Else
                        modStructures.udtStyle.SleeveStyle = 0
                        modStructures.udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                End Select
            End If

            ' Code 23 survives only for the one name given. The style-name comparison is the same
            ' exact match used throughout the module.
            If modStructures.udtStyle.SleeveStyle = 23 Then ' Kimono
                Select Case modStructures.udtStyleText.UStyle
                    Case "Kimono"
                        'All is ok
                    Case Else
                        modStructures.udtStyle.SleeveStyle = 0
                        modStructures.udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                End Select
            End If

            ' Armhole type decides the list. Types 2 and 4 have fixed lists, and every other
            ' value, including 0, reaches Case Else, where one style name gets a special list.
            Select Case modStructures.udtStyle.ArmholeType

                ' Twenty entries, including the shaped, curved and pleated sleeves. It has no cap
                ' variants other than "Full Cap", and no "Off Shoulder".
                Case 2

                    'Sleeves
                    modGlobalControls.lstSleeveStyles.Items.Add("No Sleeve", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Facing", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Binding", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Set In", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Split", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Darted Split", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Fit/Flare", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Shaped Two Piece", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Mock Two Piece", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Bell", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Bishop", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Full Cap", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Pleated", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Slit", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("2-Piece Curved", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("3-Piece Curved", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Flared Gored", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Ruched", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Shirred", lSleeve)
                    modGlobalControls.lstSleeveStyles.Items.Add("Center Placket", lSleeve)

                ' Only finishing options, no sleeve shapes. The list has three entries, or two
                ' when the style is "Sari Blouse Pinafore", which drops "Facing".
                Case 4

                    'Sleeves
                    modGlobalControls.lstSleeveStyles.Items.Add("No Sleeve", lSleeve)

                    ' Exact name test; any other style name, including an empty string, keeps
                    ' "Facing".
                    If modStructures.udtStyleText.UStyle <> "Sari Blouse Pinafore" Then
                        modGlobalControls.lstSleeveStyles.Items.Add("Facing", lSleeve)
                    End If

                    modGlobalControls.lstSleeveStyles.Items.Add("Binding", lSleeve)

                ' All other armhole types, including 0, are split by style name instead.
                Case Else ' All others

                    Select Case modStructures.udtStyleText.UStyle

                        ' Five entries, all about finishing or off-shoulder shapes, with "Draped"
                        ' offered only here.
                        Case "Sari Blouse Off Shoulder"

                            'Sleeves
                            modGlobalControls.lstSleeveStyles.Items.Add("No Sleeve", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Binding", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Off Shoulder", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Full Off Shoulder", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Draped", lSleeve)

                        ' The general list, 28 entries, ending with "Off Shoulder". It is loaded
                        ' for every style not named above whenever the armhole type is not 2 or 4.
                        Case Else

                            'Sleeves
                            modGlobalControls.lstSleeveStyles.Items.Add("No Sleeve", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Facing", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Binding", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Set In", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Darted Cap", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Petal", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Bell", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Bishop", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Split", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Darted Split", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Full Cap", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Short Cap", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Puffed Cap", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Puff", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Slit", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Circle", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Half Circle", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Leg O Mutton", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Juliet", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Shaped Two Piece", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Mock Two Piece", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Lantern", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Ruffle", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Flange", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Short Flange", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Fit/Flare", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Flared Gored", lSleeve)
                            modGlobalControls.lstSleeveStyles.Items.Add("Off Shoulder", lSleeve)

                    End Select

            End Select

            ' Separate from the list filling above: these styles still get a filled list, but the
            ' control is disabled below, so the user cannot pick from it. The stored sleeve style
            ' is not reset by this check.
            Select Case modStructures.udtStyleText.UStyle
                Case "Sari Blouse Pinafore",
                     "Sari Blouse Sundress",
                     "Sari Blouse Halter",
                     "Sari Blouse Strapless",
                     "Kaftan 1",
                     "Kaftan 2",
                     "Kaftan One Shoulder",
                     "Afghan Pants",
                     "Churidaar Pants",
                     "Dhoti Pants",
                     "Harem Pants",
                     "Leggings",
                     "Patiala Pants",
                     "Patiyala Salwaar Pants",
                     "Pegged Harem Pants",
                     "Salwaar Pants",
                     "Slim Harem Pants",
                     "Tulip Pants",
                     "Wrap Over Pants",
                     "Yoked Harem Pants"
                    ' Only the enable flag changes here; udtStyle.SleeveStyle keeps whatever value
                    ' it had.
                    bEnabled = False
            End Select

            'Sleeve check for Fold Over Neckline
            Select Case modStructures.udtStyle.FNeckline
                ' Front neckline 22 disables the list for every style and also clears the stored
                ' sleeve to 0 and "No Sleeve", which the style-name check above does not do.
                Case 22
                    'Fold Over Neckline so make sure there are no sleeves
                    bEnabled = False
                    ' Because this runs after the list is filled, the list still shows its entries
                    ' while the stored sleeve says none.
                    modStructures.udtStyle.SleeveStyle = 0
                    modStructures.udtStyleText.SleeveStyle = "No Sleeve"
            End Select

            ' Applied once at the end, so the last decision wins. For example, "Kurti" with
            ' FNeckline 1 stays enabled, but the same style with FNeckline 22 is disabled.
            modGlobalControls.lstSleeveStyles.Enabled = bEnabled

        Catch ex As Exception

            ' The method name comes from reflection, so GeneralError gets the current method's
            ' name.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the cuff list from udtStyle.SleeveSeam, SleeveHemShape and SleeveStyle, then sets
    ''' the enabled state of the cuff list and both cuff size controls from the caller's flag.
    ''' SleeveStyle should already reflect any reset made by the sleeve loader. When disabled
    ''' outside a style load, it also clears the stored cuff and the sleeve placket. Finally it
    ''' selects the stored cuff text in the list. Any exception goes to GeneralError.
    ''' </summary>
    Friend Sub LoadPMB08SleeveCuffsListBox(bEnabled As Boolean)

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads sleeve cuffs into their control based on the
        '               selected style.
        '
        '   PARAMETERS: bEnabled - Control enable flag
        '
        Const iCuff As Integer = 7   ' Icon for listboxes

        ' Everything, including the enable and selection steps at the end, is inside the Try, so a
        ' failure partway leaves the list partly filled and is reported.
        Try

            'Remove any cuff
            modGlobalControls.lstSleeveCuffStyles.Items.Clear()

            ' Seam codes 4 and 5 take a short fixed list and skip all hem-shape, sleeve-style and
            ' "Roll Up" logic below.
            Select Case modStructures.udtStyle.SleeveSeam

                ' Eleven entries, none of the buttoned or shirt-type cuffs, and never "Roll Up",
                ' because that entry is added only on the Case Else path.
                Case 4, 5

                    'Cuffs
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("No Cuff", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Binding", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Wing", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Band", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Stand Out", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Fold Back", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Petal", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ruffle", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Flounce", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Offset Flounce", iCuff)
                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Handkerchief", iCuff)

                ' Every other seam code, including 0, goes through two choices: the main list by
                ' hem shape and sleeve style, then an optional "Roll Up" entry appended at the
                ' end.
                Case Else

                    ' Hem shape 1 allows full cuff lists for most sleeves. Any other hem shape
                    ' narrows the list for the ten sleeve codes listed in its inner Case.
                    Select Case modStructures.udtStyle.SleeveHemShape

                        ' Within straight hems, sleeve codes 22 and 23, the eight codes in the
                        ' next Case and all other codes each get their own list.
                        Case 1 ' Straight

                            Select Case modStructures.udtStyle.SleeveStyle

                                ' Twenty-two entries: the full list without "Facing". "Faced
                                ' Zipper" is kept.
                                Case 22, 23 ' Dolman, Kimono

                                    'Cuffs
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("No Cuff", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Binding", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Barrel", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Shirt", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Mock French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Western", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Wing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Band", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Angled", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tab", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Stand Out", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Fold Back", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Petal", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tie", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Pleated", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ruffle", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Offset Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Handkerchief", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ribbing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Faced Zipper", iCuff)

                                ' Twenty-one entries: the full list without both "Facing" and
                                ' "Faced Zipper".
                                Case 14, 15, 18, 24, 29, 32, 33, 35

                                    'Cuffs
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("No Cuff", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Binding", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Barrel", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Shirt", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Mock French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Western", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Wing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Band", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Angled", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tab", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Stand Out", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Fold Back", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Petal", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tie", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Pleated", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ruffle", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Offset Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Handkerchief", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ribbing", iCuff)

                                ' The fullest list, 23 entries, and the only one here with
                                ' "Facing". For example, seam 2, hem 1 and sleeve 12 give these 23
                                ' entries, and "Roll Up" is then appended as the 24th.
                                Case Else

                                    'Cuffs
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("No Cuff", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Facing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Binding", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Barrel", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Shirt", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Mock French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Western", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Wing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Band", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Angled", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tab", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Stand Out", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Fold Back", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Petal", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tie", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Pleated", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ruffle", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Offset Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Handkerchief", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ribbing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Faced Zipper", iCuff)

                            End Select

                        ' Any hem shape other than 1, including 0.
                        Case Else

                            ' Sleeve codes 22 and 23 join the other eight codes here. With a
                            ' non-straight hem, all ten get the same eleven-entry list.
                            Select Case modStructures.udtStyle.SleeveStyle

                                ' Same eleven entries as the seam 4 and 5 list above.
                                Case 14, 15, 18, 22, 23, 24, 29, 32, 33, 35

                                    'Cuffs
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("No Cuff", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Binding", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Wing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Band", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Stand Out", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Fold Back", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Petal", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ruffle", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Offset Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Handkerchief", iCuff)

                                ' Twenty-two entries, with "Faced Zipper" but no "Facing". This
                                ' differs from the straight-hem default, which also offers
                                ' "Facing".
                                Case Else

                                    'Cuffs
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("No Cuff", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Binding", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Barrel", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Shirt", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Mock French", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Western", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Wing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Band", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Angled", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tab", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Stand Out", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Fold Back", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Petal", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Tie", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Pleated", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ruffle", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Offset Flounce", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Handkerchief", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Ribbing", iCuff)
                                    modGlobalControls.lstSleeveCuffStyles.Items.Add("Faced Zipper", iCuff)

                            End Select

                    End Select

                    ' The existing comment says no cuff is allowed, but this Case only stops "Roll
                    ' Up" from being appended. The main list above is still loaded for these
                    ' sleeve codes.
                    Select Case modStructures.udtStyle.SleeveStyle

                        ' For example, sleeve 22 with hem 1 and seam 2 loads the 22-entry list but
                        ' gets no "Roll Up".
                        Case 6,   ' Petal
                             8,   ' Puff
                             9,   ' Slit
                             11,  ' Juliet
                             17,  ' Short Cap
                             20,  ' 1/2 Circle
                             22,  ' Dolman
                             23,  ' Kimono
                             24,  ' Ruffle
                             26,  ' Short Flange
                             36,  ' Hollyhock
                             44,  ' Circle
                             46,  ' Sleeveless
                             47   ' Bell

                            'No cuff allowed

                        Case Else

                            ' "Roll Up" needs hem shape 1 and a seam code of 1, 2 or 3 together.
                            ' Seams 4 and 5 never reach this point.
                            Select Case modStructures.udtStyle.SleeveHemShape

                                Case 1 'Straight

                                    Select Case modStructures.udtStyle.SleeveSeam

                                        ' Appended after the main list, so "Roll Up" is always the
                                        ' last entry when present.
                                        Case 1, 2, 3

                                            'Cuffs
                                            modGlobalControls.lstSleeveCuffStyles.Items.Add("Roll Up", iCuff)

                                    End Select

                            End Select

                    End Select

            End Select

            'Enable or disable sleeve cuffs list box
            Dim cuffs = CType(modGlobalControls.lstSleeveCuffStyles, System.Windows.Forms.Control)
            ' Casting the three controls to System.Windows.Forms.Control gives one common way to
            ' set Enabled on the list and both combo boxes.
            Dim widths = CType(modGlobalControls.cmbSleeveCuffWidth, System.Windows.Forms.Control)
            Dim lengths = CType(modGlobalControls.cmbSleeveCuffLength, System.Windows.Forms.Control)

            ' All three share the caller's flag, so cuff width and length cannot be edited while
            ' the cuff list is disabled, and the reverse.
            cuffs.Enabled = bEnabled
            widths.Enabled = bEnabled
            lengths.Enabled = bEnabled

            ' gbLoadStyle set to True keeps the stored cuff even when the controls are disabled.
            ' Only when it is False is the cuff cleared to 0 and "No Cuff".
            If bEnabled = False And Not gbLoadStyle Then
                modStructures.udtStyle.SleeveCuff = 0
                modStructures.udtStyleText.SleeveCuff = "No Cuff"
                ' Turns the sleeve placket off together with the cleared cuff, so a disabled cuff
                ' does not leave a placket setting behind.
                modSleevesNavigation.EnableSleevePlacket(False)
            End If

            ' Selects the list entry equal to the stored cuff text. After a reset this is "No
            ' Cuff", which every cuff list above contains.
            modGlobalControls.lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

        Catch ex As Exception

            ' Reflection supplies the method name passed to GeneralError.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the sleeve treatment list from udtStyle.SleeveStyle, then always resets the stored
    ''' treatment to 0 and "No Treatment" and selects it. Any previous treatment choice is lost on
    ''' every call. Each list begins with "No Treatment", so the selection always finds a matching
    ''' entry. Exceptions are not caught.
    ''' </summary>
    Friend Sub LoadPMB08SleeveTreatmentListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads the sleeve treatments into the treatment list box
        '               based on the selected style.
        '
        Const lTreatment As Integer = 5 ' Treatment icon

        'Remove all treatments
        modGlobalControls.lstSleeveTreatments.Items.Clear()

        ' Only sleeve codes 8, 9 and 10 have their own lists; every other code, including 0, gets
        ' the six-entry default.
        Select Case modStructures.udtStyle.SleeveStyle ' Sleeve

            ' Two entries, the same two as code 8, kept in separate Cases.
            Case 10 ' Culotte

                modGlobalControls.lstSleeveTreatments.Items.Add("No Treatment", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Tie Opening", lTreatment)

            Case 8 ' Puff

                modGlobalControls.lstSleeveTreatments.Items.Add("No Treatment", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Tie Opening", lTreatment)

            ' Three entries: the only list with the dart seam options and the only one without
            ' "Tie Opening".
            Case 9 'Slit

                modGlobalControls.lstSleeveTreatments.Items.Add("No Treatment", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Dart Seam Flounce", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Dart Seam Ruffle", lTreatment)

            ' Six entries covering band, slit, puff and tie options.
            Case Else

                modGlobalControls.lstSleeveTreatments.Items.Add("No Treatment", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Band with Flounce", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Band with Ruffle", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Flared Slit", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Low Puff", lTreatment)
                modGlobalControls.lstSleeveTreatments.Items.Add("Tie Opening", lTreatment)

        End Select

        'Selected entries
        modStructures.udtStyle.SleeveTreatment = 0
        ' The code and text are both reset so that the selection made next matches a real entry.
        modStructures.udtStyleText.SleeveTreatment = "No Treatment"

        'Select item
        modGlobalControls.lstSleeveTreatments.SelectedItem = udtStyleText.SleeveTreatment

    End Sub

    ''' <summary>
    ''' Rebuilds the back neckline list. One style name gets a two-entry list and returns; every
    ''' other style, including unknown names, reaches the shared list after the Select. No numeric
    ''' code or setting is read, and exceptions are not caught.
    ''' </summary>
    Friend Sub LoadPMB08BackNecklinesListBox()

        ' **********************************************************************************************
        '   PURPOSE:    This procedure loads the appropriate necklines into their control.
        '
        Const iNeckline As Integer = 6

        'Clear listbox
        modGlobalControls.lstBNeckStyles.Items.Clear()

        ' A Select with only one Case: names that do not match fall out of it and carry on to the
        ' shared list below.
        Select Case modStructures.udtStyleText.UStyle

            ' The same two names the front neckline loader gives this style, so the front and back
            ' choices stay matched.
            Case "Sari Blouse Off Shoulder"

                'Necklines
                modGlobalControls.lstBNeckStyles.Items.Add("Scoop", iNeckline)
                modGlobalControls.lstBNeckStyles.Items.Add("Straight Vee", iNeckline)

                ' Needed here, unlike in the front loader, because code follows the Select;
                ' without it the 33 shared entries would be appended after these two.
                Exit Sub

        End Select

        'Necklines
        modGlobalControls.lstBNeckStyles.Items.Add("Jewel", iNeckline)
        ' Shared back neckline list, 33 entries. Several entries, such as "Double Diamond",
        ' "Hexagon", "Knotted" and "Wide Vee", appear only here and not in any front list.
        modGlobalControls.lstBNeckStyles.Items.Add("Scoop", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Straight Vee", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Curved Vee", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Square", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Keyhole", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Diamond", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Triangle", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Bell", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Double Diamond", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Double Keyhole", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Double Triangle", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Double Pointed", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Heart", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Hexagon", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Horseshoe", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Inverted Triangle", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Knotted", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Laced", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Open Cowl", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Open Scalloped", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Open Square", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Oval", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Petal", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Plunge", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Pointed", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Rounded Square", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Scalloped", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Star", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Sweetheart", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Teardrop", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Wide Diamond", iNeckline)
        modGlobalControls.lstBNeckStyles.Items.Add("Wide Vee", iNeckline)

    End Sub
End Module
