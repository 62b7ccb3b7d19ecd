' Rebuilds the option lists that a user picks garment features from, one method per list, choosing
' which entries to offer from the current style state held in udtStyle, udtStyleText and
' udtSetting. Every method clears its list before adding, so calling one again replaces its
' contents instead of appending to them. Most lists are chosen from fields such as FNeckline,
' BNeckline, ArmholeType, SleeveSeam, SleeveStyle, UClosure and the chosen style text, so those
' fields must already hold the new selection before the matching method is called. Only the sleeve
' treatment method writes back to that state, resetting the treatment to its first entry.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Module modLoadPMB05ListBoxes
    ''' <summary>
    ''' Offers a fixed set of 19 style names and reads no state, so its contents are the same on
    ''' every call. Several later methods compare udtStyleText.UStyle against names that also appear
    ''' here, such as "Deep Vee", "Camisole" and "Pleated Crossover", so renaming an entry here
    ''' changes which branch those methods take.
    ''' </summary>
    Friend Sub LoadPMB05StylesListBox()
        ' fills the styles list box with pattern names

        Dim lngListIndex As Integer

        ' The same value is passed as the second argument of every Add in this method, so all
        ' entries share it. Each method in the module uses its own constant in the same way: 1, 4,
        ' 5, 6 or 7.
        lngListIndex = 1
        With lstMainStyles
            ' Clearing first keeps repeated calls from stacking a second copy of the names onto
            ' the list.
            .Items.Clear()
            .Items.Add("Camisole", lngListIndex)
            .Items.Add("Chevron", lngListIndex)
            .Items.Add("Curved Yokes", lngListIndex)
            .Items.Add("Deep Vee", lngListIndex)
            .Items.Add("Diamond Chemise", lngListIndex)
            .Items.Add("Diamond Insets", lngListIndex)
            .Items.Add("Flapper", lngListIndex)
            .Items.Add("Kimono Yoke with Pleats", lngListIndex)
            .Items.Add("Oversized Kimono", lngListIndex)
            .Items.Add("Pie Wedge Top", lngListIndex)
            .Items.Add("Pleated Crossover", lngListIndex)
            .Items.Add("Princess Pleats", lngListIndex)
            .Items.Add("Princess with Inset Panel", lngListIndex)
            .Items.Add("Scoop and Swoop", lngListIndex)
            .Items.Add("Square Hemline Top", lngListIndex)
            .Items.Add("Teardrop Insets", lngListIndex)
            .Items.Add("X Yoke", lngListIndex)
            .Items.Add("Yoked with Shirring", lngListIndex)
            .Items.Add("Yoked with Placket", lngListIndex)
        End With
    End Sub
    ''' <summary>
    ''' Chooses front dart positions first from the front neckline code and only then from the style
    ''' name. When udtStyle.FNeckline is 22 or 23 the four-entry list is offered whatever the style
    ''' is, so "Deep Vee" with neckline 22 still gets Side and French.
    ''' </summary>
    Friend Sub LoadPMB05FrontDartsListBox()
        Dim lngListIndex As Integer

        lngListIndex = 6
        With lstFrontDarts
            .Items.Clear()
            Select Case udtStyle.FNeckline
                Case 22, 23
                    .Items.Add("No Darts", lngListIndex)
                    .Items.Add("Side", lngListIndex)
                    .Items.Add("French", lngListIndex)
                    .Items.Add("Armscye", lngListIndex)
                Case Else
                    Select Case udtStyleText.UStyle
                        ' Style names are matched as whole strings, so each Case lists the exact
                        ' names that share one dart set. "No Darts" is the first entry in every
                        ' branch.
                        Case "Arcs 1", "Circles 1", "Crossover 1", "Lightning"
                            .Items.Add("No Darts", lngListIndex)
                            .Items.Add("Side", lngListIndex)
                            .Items.Add("French", lngListIndex)
                        Case "Asymmetry 1", "Asymmetry 3", "Crossover 2", "Flower Power 3"
                            .Items.Add("No Darts", lngListIndex)
                            .Items.Add("Side", lngListIndex)
                            .Items.Add("French", lngListIndex)
                            .Items.Add("Armscye", lngListIndex)
                        Case "Deep Vee"
                            .Items.Add("No Darts", lngListIndex)
                            .Items.Add("Armscye", lngListIndex)
                        Case "Diamonds 1"
                            .Items.Add("No Darts", lngListIndex)
                            .Items.Add("Shoulder", lngListIndex)
                            .Items.Add("Armscye", lngListIndex)
                            .Items.Add("Neckline", lngListIndex)
                        Case "Rectangles 1"
                            .Items.Add("No Darts", lngListIndex)
                            .Items.Add("Shoulder", lngListIndex)
                            .Items.Add("Armscye", lngListIndex)
                        Case "Pleated Crossover"
                            .Items.Add("No Darts", lngListIndex)
                            .Items.Add("Side", lngListIndex)
                            .Items.Add("French", lngListIndex)
                            .Items.Add("Shoulder", lngListIndex)
                            .Items.Add("Armscye", lngListIndex)
                        ' For any style not named above, a positive udtSetting.ShoulderLength
                        ' drops "Armscye", giving five entries instead of six. A zero or negative
                        ' value offers all six.
                        Case Else
                            If udtSetting.ShoulderLength > 0 Then
                                .Items.Add("No Darts", lngListIndex)
                                .Items.Add("Side", lngListIndex)
                                .Items.Add("French", lngListIndex)
                                .Items.Add("Shoulder", lngListIndex)
                                .Items.Add("Neckline", lngListIndex)
                            Else
                                .Items.Add("No Darts", lngListIndex)
                                .Items.Add("Side", lngListIndex)
                                .Items.Add("French", lngListIndex)
                                .Items.Add("Shoulder", lngListIndex)
                                .Items.Add("Armscye", lngListIndex)
                                .Items.Add("Neckline", lngListIndex)
                            End If
                    End Select
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Chooses back dart positions from udtStyle.BNeckline and udtSetting.ShoulderLength. Neckline
    ''' codes 13 and 16 give only "No Darts" whatever the shoulder length is.
    ''' </summary>
    Friend Sub LoadPMB05BackDartsListBox()
        Dim lngListIndex As Integer

        lngListIndex = 6
        With lstBackDarts
            .Items.Clear()
            Select Case udtStyle.BNeckline
                Case 2, 3, 4, 5, 6
                    ' For neckline codes 2 to 6, a positive shoulder length leaves "No Darts" as
                    ' the only choice, while zero or less offers four. For example, BNeckline 4
                    ' with ShoulderLength 0 yields No Darts, Shoulder, Armscye and Armscye Unsewn.
                    If udtSetting.ShoulderLength > 0 Then
                        .Items.Add("No Darts", lngListIndex)
                    Else
                        .Items.Add("No Darts", lngListIndex)
                        .Items.Add("Shoulder", lngListIndex)
                        .Items.Add("Armscye", lngListIndex)
                        .Items.Add("Armscye Unsewn", lngListIndex)
                    End If
                Case 13, 16
                    .Items.Add("No Darts", lngListIndex)
                Case Else
                    ' Other neckline codes differ from codes 2 to 6 only when shoulder length is
                    ' positive: here "Armscye Unsewn" stays available alongside "No Darts".
                    If udtSetting.ShoulderLength > 0 Then
                        .Items.Add("No Darts", lngListIndex)
                        .Items.Add("Armscye Unsewn", lngListIndex)
                    Else
                        .Items.Add("No Darts", lngListIndex)
                        .Items.Add("Shoulder", lngListIndex)
                        .Items.Add("Armscye", lngListIndex)
                        .Items.Add("Armscye Unsewn", lngListIndex)
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Offers front necklines by style text alone. "Deep Vee" gets a shorter list of 8 that leaves
    ''' out Scoop, Triangle, Keyhole, Diamond, Sabrina, Stepped and Plunge, and every other style
    ''' gets all 15. The shared entries keep the same relative order, but positions differ: for
    ''' example, "Straight Vee" is third for Deep Vee and fourth otherwise.
    ''' </summary>
    Friend Sub LoadPMB05FrontNecklinesListBox()
        Dim lngListIndex As Integer

        lngListIndex = 6
        With lstFNeckStyles
            .Items.Clear()
            Select Case udtStyleText.UStyle
                Case "Deep Vee"
                    .Items.Add("Jewel", lngListIndex)
                    .Items.Add("Jeweled Vee", lngListIndex)
                    .Items.Add("Straight Vee", lngListIndex)
                    .Items.Add("Curved Vee", lngListIndex)
                    .Items.Add("Boat", lngListIndex)
                    .Items.Add("Vee Boat", lngListIndex)
                    .Items.Add("Sweetheart", lngListIndex)
                    .Items.Add("Square", lngListIndex)
                Case Else
                    .Items.Add("Jewel", lngListIndex)
                    .Items.Add("Jeweled Vee", lngListIndex)
                    .Items.Add("Scoop", lngListIndex)
                    .Items.Add("Straight Vee", lngListIndex)
                    .Items.Add("Curved Vee", lngListIndex)
                    .Items.Add("Boat", lngListIndex)
                    .Items.Add("Vee Boat", lngListIndex)
                    .Items.Add("Sweetheart", lngListIndex)
                    .Items.Add("Square", lngListIndex)
                    .Items.Add("Triangle", lngListIndex)
                    .Items.Add("Keyhole", lngListIndex)
                    .Items.Add("Diamond", lngListIndex)
                    .Items.Add("Sabrina", lngListIndex)
                    .Items.Add("Stepped", lngListIndex)
                    .Items.Add("Plunge", lngListIndex)
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Offers back necklines by style text alone. "Camisole" is limited to Scoop and Straight, and
    ''' "Straight" appears in no other branch. All other styles get the eight-entry list starting
    ''' with Jewel.
    ''' </summary>
    Friend Sub LoadPMB05BackNecklinesListBox()
        Dim lngListIndex As Integer

        lngListIndex = 6
        With lstBNeckStyles
            .Items.Clear()
            Select Case udtStyleText.UStyle
                Case "Camisole"
                    .Items.Add("Scoop", lngListIndex)
                    .Items.Add("Straight", lngListIndex)
                Case Else
                    .Items.Add("Jewel", lngListIndex)
                    .Items.Add("Scoop", lngListIndex)
                    .Items.Add("Straight Vee", lngListIndex)
                    .Items.Add("Curved Vee", lngListIndex)
                    .Items.Add("Square", lngListIndex)
                    .Items.Add("Keyhole", lngListIndex)
                    .Items.Add("Diamond", lngListIndex)
                    .Items.Add("Plunge", lngListIndex)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Offers a fixed list of 15 skirt styles and reads no state, so it can be called without first
    ''' setting up the style fields.
    ''' </summary>
    Friend Sub LoadPMB05SkirtStylesListBox()
        ' fill list box with names
        Dim lngListIndex As Integer

        lngListIndex = 4
        With lstSkirtStyles
            .Items.Clear()
            .Items.Add("Classic", lngListIndex)
            .Items.Add("Chevron", lngListIndex)
            .Items.Add("Eight Panel", lngListIndex)
            .Items.Add("Flared Hip Yoke", lngListIndex)
            .Items.Add("Front Inset Panel", lngListIndex)
            .Items.Add("Gathered Side", lngListIndex)
            .Items.Add("Godet Insert", lngListIndex)
            .Items.Add("Side Drape", lngListIndex)
            .Items.Add("Side Inset Panel", lngListIndex)
            .Items.Add("Side Pleats", lngListIndex)
            .Items.Add("Side Train", lngListIndex)
            .Items.Add("Stepped Yoke", lngListIndex)
            .Items.Add("Trimmed", lngListIndex)
            .Items.Add("W Overlay", lngListIndex)
            .Items.Add("Zig Zag Yoke", lngListIndex)
        End With
    End Sub
    ''' <summary>
    ''' Chooses sleeve styles from udtStyle.ArmholeType. Code 2 gives 12 entries, 3 gives 8 and 10
    ''' gives only No Sleeve and Facing. Codes 4 and 11 depend further on the style text, and any
    ''' code not tested gives the full 17.
    ''' </summary>
    Friend Sub LoadPMB05SleeveStylesListBox()
        Dim lngListIndex As Integer

        ' fill sleeves list box
        lngListIndex = 5
        With lstSleeveStyles
            .Items.Clear()
            Select Case udtStyle.ArmholeType
                Case Is = 2
                    .Items.Add("No Sleeve", lngListIndex)
                    .Items.Add("Facing", lngListIndex)
                    .Items.Add("Binding", lngListIndex)
                    .Items.Add("Set In", lngListIndex)
                    .Items.Add("Bell", lngListIndex)
                    .Items.Add("Cap", lngListIndex)
                    .Items.Add("Crescent", lngListIndex)
                    .Items.Add("Darted Split", lngListIndex)
                    .Items.Add("Half Circle", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                    .Items.Add("Short Flange", lngListIndex)
                    .Items.Add("Shoulder Capelet", lngListIndex)
                Case Is = 3
                    .Items.Add("No Sleeve", lngListIndex)
                    .Items.Add("Facing", lngListIndex)
                    .Items.Add("Binding", lngListIndex)
                    .Items.Add("Set In", lngListIndex)
                    .Items.Add("Cap", lngListIndex)
                    .Items.Add("Crescent", lngListIndex)
                    .Items.Add("Darted Split", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                ' "Case Is = 4, 11" matches either value, because VB treats the comma-separated
                ' conditions as alternatives.
                Case Is = 4, 11
                    ' Within armhole codes 4 and 11, "Scoop and Swoop" drops Facing and "Deep
                    ' Plunge" leaves No Sleeve as the only option. Any other style gets No Sleeve,
                    ' Facing and Binding.
                    Select Case udtStyleText.UStyle
                        Case "Deep Plunge"
                            .Items.Add("No Sleeve", lngListIndex)
                        Case "Scoop and Swoop"
                            .Items.Add("No Sleeve", lngListIndex)
                            .Items.Add("Binding", lngListIndex)
                        Case Else
                            .Items.Add("No Sleeve", lngListIndex)
                            .Items.Add("Facing", lngListIndex)
                            .Items.Add("Binding", lngListIndex)
                    End Select
                Case Is = 10
                    .Items.Add("No Sleeve", lngListIndex)
                    .Items.Add("Facing", lngListIndex)
                Case Else
                    .Items.Add("No Sleeve", lngListIndex)
                    .Items.Add("Facing", lngListIndex)
                    .Items.Add("Binding", lngListIndex)
                    .Items.Add("Set In", lngListIndex)
                    .Items.Add("Bell", lngListIndex)
                    .Items.Add("Cap", lngListIndex)
                    .Items.Add("Cowl", lngListIndex)
                    .Items.Add("Crescent", lngListIndex)
                    .Items.Add("Darted Cap", lngListIndex)
                    .Items.Add("Darted Split", lngListIndex)
                    .Items.Add("Half Circle", lngListIndex)
                    .Items.Add("Petal", lngListIndex)
                    .Items.Add("Puff", lngListIndex)
                    .Items.Add("Puffed Cap", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                    .Items.Add("Short Flange", lngListIndex)
                    .Items.Add("Shoulder Capelet", lngListIndex)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Chooses sleeve cuff styles from udtStyle.SleeveSeam. Seam codes 4 and 5 leave out Barrel,
    ''' Stand Out and Tie, giving six entries instead of nine.
    ''' </summary>
    Friend Sub LoadEDressSleeveCuffStylesListBox()
        ' fills list box with names
        Dim lngListIndex As Integer


        lngListIndex = 6
        With lstSleeveCuffStyles
            .Items.Clear()
            Select Case udtStyle.SleeveSeam
                Case 4, 5
                    .Items.Add("No Cuff", lngListIndex)
                    .Items.Add("Flounce", lngListIndex)
                    .Items.Add("Handkerchief", lngListIndex)
                    .Items.Add("Petal", lngListIndex)
                    .Items.Add("Pleated", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                Case Else
                    .Items.Add("No Cuff", lngListIndex)
                    .Items.Add("Barrel", lngListIndex)
                    .Items.Add("Flounce", lngListIndex)
                    .Items.Add("Handkerchief", lngListIndex)
                    .Items.Add("Petal", lngListIndex)
                    .Items.Add("Pleated", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                    .Items.Add("Stand Out", lngListIndex)
                    .Items.Add("Tie", lngListIndex)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Chooses sleeve treatments from udtStyle.SleeveStyle, so it has to run after the sleeve style
    ''' has been stored. Code 10 gives 10 entries, 3 gives 15, 8 and 9 give three each with
    ''' different names, and any other code gives the full 18.
    ''' </summary>
    Friend Sub LoadPMB05SleeveTreatmentListBox()
        ' fill list box with names
        Dim lngListIndex As Integer

        lngListIndex = 5
        With lstSleeveTreatments
            .Items.Clear()
            Select Case udtStyle.SleeveStyle
                Case 10
                    .Items.Add("No Treatment", lngListIndex)
                    .Items.Add("Angel", lngListIndex)
                    .Items.Add("Diamond Inset", lngListIndex)
                    .Items.Add("Inset Gathers", lngListIndex)
                    .Items.Add("Inset Pleats", lngListIndex)
                    .Items.Add("Pointed", lngListIndex)
                    .Items.Add("Rounded", lngListIndex)
                    .Items.Add("Stepped", lngListIndex)
                    .Items.Add("Teardrop Inset", lngListIndex)
                    .Items.Add("Tie Opening", lngListIndex)
                Case 3
                    .Items.Add("No Treatment", lngListIndex)
                    .Items.Add("Angel", lngListIndex)
                    .Items.Add("Band with Flounce", lngListIndex)
                    .Items.Add("Band with Ruffle", lngListIndex)
                    .Items.Add("Chevron", lngListIndex)
                    .Items.Add("Diamond Inset", lngListIndex)
                    .Items.Add("Flared Slit", lngListIndex)
                    .Items.Add("Inset Gathers", lngListIndex)
                    .Items.Add("Inset Pleats", lngListIndex)
                    .Items.Add("Low Puff", lngListIndex)
                    .Items.Add("Pointed", lngListIndex)
                    .Items.Add("Rounded", lngListIndex)
                    .Items.Add("Stepped", lngListIndex)
                    .Items.Add("Teardrop Inset", lngListIndex)
                    .Items.Add("Tie Opening", lngListIndex)
                Case 8
                    .Items.Add("No Treatment", lngListIndex)
                    .Items.Add("Angel", lngListIndex)
                    .Items.Add("Tie Opening", lngListIndex)
                ' Code 9 is the only branch that omits "Angel" and the only one offering the two
                ' dart seam entries.
                Case 9
                    .Items.Add("No Treatment", lngListIndex)
                    .Items.Add("Dart Seam Flounce", lngListIndex)
                    .Items.Add("Dart Seam Ruffle", lngListIndex)
                Case Else
                    .Items.Add("No Treatment", lngListIndex)
                    .Items.Add("Angel", lngListIndex)
                    .Items.Add("Back Flounce Inset", lngListIndex)
                    .Items.Add("Back Ruffle Inset", lngListIndex)
                    .Items.Add("Back Wing Inset", lngListIndex)
                    .Items.Add("Band with Flounce", lngListIndex)
                    .Items.Add("Band with Ruffle", lngListIndex)
                    .Items.Add("Chevron", lngListIndex)
                    .Items.Add("Diamond Inset", lngListIndex)
                    .Items.Add("Flared Slit", lngListIndex)
                    .Items.Add("Inset Gathers", lngListIndex)
                    .Items.Add("Inset Pleats", lngListIndex)
                    .Items.Add("Low Puff", lngListIndex)
                    .Items.Add("Pointed", lngListIndex)
                    .Items.Add("Rounded", lngListIndex)
                    .Items.Add("Stepped", lngListIndex)
                    .Items.Add("Teardrop Inset", lngListIndex)
                    .Items.Add("Tie Opening", lngListIndex)
            End Select
            ' Rebuilding the list always resets the stored treatment to code 0 and its text to "No
            ' Treatment". A treatment chosen earlier therefore does not survive a rebuild, even
            ' when the new list still contains it.
            udtStyle.SleeveTreatment = 0
            udtStyleText.SleeveTreatment = "No Treatment"
            ' "No Treatment" is added first in every branch above, so the selected entry and the
            ' stored code 0 both refer to the first position of the new list.
            lstSleeveTreatments.SelectedItem = udtStyleText.SleeveTreatment
        End With
    End Sub
    ''' <summary>
    ''' Chooses collar styles from udtStyle.FNeckline first, then from the style text, and in two
    ''' branches also from udtStyle.UClosure. Neckline code 28 is the only branch with no "No
    ''' Collar" entry, so its first entry is "Convertible".
    ''' </summary>
    Friend Sub LoadPMB05CollarStylesListBox()
        'fills list box with names
        Dim lngListIndex As Integer

        lngListIndex = 7
        With lstCollarStyles
            .Items.Clear()
            Select Case udtStyle.FNeckline
                Case Is = 3, 16
                    Select Case udtStyleText.UStyle
                        ' "Chevron" and "Curved Yokes" stop at "Vee Neck". Other styles with
                        ' neckline codes 3 or 16 add the jabot, ties and wrapped Vee variants
                        ' after it.
                        Case "Chevron", "Curved Yokes"
                            .Items.Add("No Collar", lngListIndex)
                            .Items.Add("Binding", lngListIndex)
                            .Items.Add("Convertible", lngListIndex)
                            .Items.Add("Flounce", lngListIndex)
                            .Items.Add("Italian", lngListIndex)
                            .Items.Add("Mandarin", lngListIndex)
                            .Items.Add("Vee Neck", lngListIndex)
                        Case Else
                            .Items.Add("No Collar", lngListIndex)
                            .Items.Add("Binding", lngListIndex)
                            .Items.Add("Convertible", lngListIndex)
                            .Items.Add("Flounce", lngListIndex)
                            .Items.Add("Italian", lngListIndex)
                            .Items.Add("Mandarin", lngListIndex)
                            .Items.Add("Vee Neck", lngListIndex)
                            ' The jabot entry appears only when UClosure is 0, which shifts every
                            ' later entry by one position. With UClosure 0, "Vee with Ties" is the
                            ' 9th of 10 entries; otherwise it is the 8th of 9. A position in this
                            ' list therefore does not name the same collar for both closure
                            ' values.
                            If udtStyle.UClosure = 0 Then .Items.Add("Vee with Jabot", lngListIndex)
                            .Items.Add("Vee with Ties", lngListIndex)
                            .Items.Add("Wrapped Vee", lngListIndex)
                    End Select
                ' Neckline codes 9, 10 and 18 get five entries that include Ruffle but no Flounce,
                ' Italian or Vee variants, whatever the style text.
                Case Is = 9, 10, 18
                    .Items.Add("No Collar", lngListIndex)
                    .Items.Add("Binding", lngListIndex)
                    .Items.Add("Convertible", lngListIndex)
                    .Items.Add("Mandarin", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                Case Is = 28
                    .Items.Add("Convertible", lngListIndex)
                    .Items.Add("Tie", lngListIndex)
                    .Items.Add("Flounce", lngListIndex)
                    .Items.Add("Mandarin", lngListIndex)
                    .Items.Add("Ruffle", lngListIndex)
                    .Items.Add("Wrapped Tie", lngListIndex)
                    .Items.Add("Wrapped Convertible", lngListIndex)
                Case Else
                    Select Case udtStyleText.UStyle
                        ' "Pie Wedge Top", "Yoked with Shirring" and "X Yoke" get a nine-entry
                        ' list. It leaves out Capelet, the flat jabot and ties variants, Side
                        ' Drape and the three wrapped collars.
                        Case "Pie Wedge Top", "Yoked with Shirring", "X Yoke"
                            .Items.Add("No Collar", lngListIndex)
                            .Items.Add("Binding", lngListIndex)
                            .Items.Add("Tie", lngListIndex)
                            .Items.Add("Convertible", lngListIndex)
                            .Items.Add("Flat", lngListIndex)
                            .Items.Add("Flounce", lngListIndex)
                            .Items.Add("Mandarin", lngListIndex)
                            .Items.Add("Peter Pan", lngListIndex)
                            .Items.Add("Ruffle", lngListIndex)
                        Case Else
                            .Items.Add("No Collar", lngListIndex)
                            .Items.Add("Binding", lngListIndex)
                            .Items.Add("Tie", lngListIndex)
                            .Items.Add("Capelet", lngListIndex)
                            .Items.Add("Convertible", lngListIndex)
                            .Items.Add("Flat", lngListIndex)
                            ' This works as in the Vee branch: with UClosure 0 the list has 16
                            ' entries, otherwise 15, and every entry after "Flat" moves up one
                            ' position when the jabot is absent.
                            If udtStyle.UClosure = 0 Then .Items.Add("Flat with Jabot", lngListIndex)
                            .Items.Add("Flat with Ties", lngListIndex)
                            .Items.Add("Flounce", lngListIndex)
                            .Items.Add("Mandarin", lngListIndex)
                            .Items.Add("Peter Pan", lngListIndex)
                            .Items.Add("Ruffle", lngListIndex)
                            .Items.Add("Side Drape", lngListIndex)
                            .Items.Add("Wrapped Convertible", lngListIndex)
                            .Items.Add("Wrapped Flat", lngListIndex)
                            .Items.Add("Wrapped Tie", lngListIndex)
                    End Select
            End Select
        End With
    End Sub
End Module
