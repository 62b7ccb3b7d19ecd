''' <summary>
''' Fills the pattern-option lists for this style set. Each routine clears one list and then adds a
''' fixed run of text entries, all sharing one image index value. Which entries appear in the dart,
''' neckline, collar and sleeve lists depends on the shared style records: the style text in
''' udtStyleText.UStyle, the numeric front neckline and armhole codes in udtStyle, and the shoulder
''' length in udtSetting. A list therefore has to be refilled after the value it reads changes; for
''' example, the front darts and collars should be reloaded after FNeckline is set. Only the sleeve
''' treatment routine writes back to the style records, and it resets the treatment to its first
''' entry.
''' </summary>
Module modLoadPMB07ListBoxes
    '==========================
    Friend Sub LoadPMB07StylesListBox()
        ' Every style entry gets image index 1. The option lists further down use 5, 6 or 7, so
        ' each group of lists shares one picture.
        Dim intIconIndex As Integer = 1
        ' Clearing first lets this be called again without doubling the entries.
        lstMainStyles.Items.Clear()
        ' Several of these names reappear as Case text in the routines below, which compare
        ' against udtStyleText.UStyle. If the style text is taken from this list, renaming an
        ' entry here also means changing its Case text, or that style falls to the Case Else
        ' options.
        lstMainStyles.Items.Add("Arcs 1", intIconIndex)
        lstMainStyles.Items.Add("Asymmetry 1", intIconIndex)
        lstMainStyles.Items.Add("Asymmetry 2", intIconIndex)
        lstMainStyles.Items.Add("Circles 1", intIconIndex)
        lstMainStyles.Items.Add("Crossover 1", intIconIndex)
        lstMainStyles.Items.Add("Crossover 2", intIconIndex)
        lstMainStyles.Items.Add("Diamonds 1", intIconIndex)
        lstMainStyles.Items.Add("Flower Power 1", intIconIndex)
        lstMainStyles.Items.Add("Flower Power 2", intIconIndex)
        lstMainStyles.Items.Add("Flower Power 3", intIconIndex)
        lstMainStyles.Items.Add("Lightning", intIconIndex)
        lstMainStyles.Items.Add("Mondrian 1", intIconIndex)
        lstMainStyles.Items.Add("Mondrian 2", intIconIndex)
        lstMainStyles.Items.Add("Rectangles 1", intIconIndex)
        lstMainStyles.Items.Add("Rectangles 2", intIconIndex)
        lstMainStyles.Items.Add("Squared Away", intIconIndex)
        lstMainStyles.Items.Add("Triangles 1", intIconIndex)
    End Sub
    '==========================
    Friend Sub LoadPMB07FrontDartsListBox()
        ' All the dart and neckline lists use image index 6.
        Dim intIconIndex As Integer = 6
        lstFrontDarts.Items.Clear()
        ' The front neckline code is tested before the style. Codes 22 and 23 give No Darts, Side,
        ' French and Armscye whatever style is chosen; only other codes reach the style text.
        Select Case udtStyle.FNeckline
            Case 22, 23
                lstFrontDarts.Items.Add("No Darts", intIconIndex)
                lstFrontDarts.Items.Add("Side", intIconIndex)
                lstFrontDarts.Items.Add("French", intIconIndex)
                lstFrontDarts.Items.Add("Armscye", intIconIndex)
            Case Else
                ' Style text that matches none of the names below goes to the Case Else branch,
                ' where the shoulder length decides the options.
                Select Case udtStyleText.UStyle
                    Case "Arcs 1",
                         "Circles 1",
                         "Crossover 1",
                         "Lightning"
                        ' These four styles get three choices and no Armscye dart.
                        lstFrontDarts.Items.Add("No Darts", intIconIndex)
                        lstFrontDarts.Items.Add("Side", intIconIndex)
                        lstFrontDarts.Items.Add("French", intIconIndex)
                    Case "Asymmetry 1",
                         "Asymmetry 3",
                         "Crossover 2",
                         "Flower Power 3"
                        ' This group gets the same three choices plus Armscye.
                        lstFrontDarts.Items.Add("No Darts", intIconIndex)
                        lstFrontDarts.Items.Add("Side", intIconIndex)
                        lstFrontDarts.Items.Add("French", intIconIndex)
                        lstFrontDarts.Items.Add("Armscye", intIconIndex)
                    Case "Deep Vee"
                        ' Deep Vee gets only No Darts and Armscye.
                        lstFrontDarts.Items.Add("No Darts", intIconIndex)
                        lstFrontDarts.Items.Add("Armscye", intIconIndex)
                    Case "Diamonds 1"
                        ' Example: style "Diamonds 1" with neckline code 5 passes the outer Case
                        ' Else and fills No Darts, Shoulder, Armscye and Neckline.
                        lstFrontDarts.Items.Add("No Darts", intIconIndex)
                        lstFrontDarts.Items.Add("Shoulder", intIconIndex)
                        lstFrontDarts.Items.Add("Armscye", intIconIndex)
                        lstFrontDarts.Items.Add("Neckline", intIconIndex)
                    Case "Rectangles 1"
                        lstFrontDarts.Items.Add("No Darts", intIconIndex)
                        lstFrontDarts.Items.Add("Shoulder", intIconIndex)
                        lstFrontDarts.Items.Add("Armscye", intIconIndex)
                    Case "Pleated Crossover"
                        ' This is the widest style-specific set: five entries, with every dart
                        ' except Neckline.
                        lstFrontDarts.Items.Add("No Darts", intIconIndex)
                        lstFrontDarts.Items.Add("Side", intIconIndex)
                        lstFrontDarts.Items.Add("French", intIconIndex)
                        lstFrontDarts.Items.Add("Shoulder", intIconIndex)
                        lstFrontDarts.Items.Add("Armscye", intIconIndex)
                    Case Else
                        ' For unmatched styles, a positive shoulder length gives five entries
                        ' without Armscye. A length of zero or below gives all six, Armscye
                        ' included.
                        If udtSetting.ShoulderLength > 0 Then
                            lstFrontDarts.Items.Add("No Darts", intIconIndex)
                            lstFrontDarts.Items.Add("Side", intIconIndex)
                            lstFrontDarts.Items.Add("French", intIconIndex)
                            lstFrontDarts.Items.Add("Shoulder", intIconIndex)
                            lstFrontDarts.Items.Add("Neckline", intIconIndex)
                        Else
                            lstFrontDarts.Items.Add("No Darts", intIconIndex)
                            lstFrontDarts.Items.Add("Side", intIconIndex)
                            lstFrontDarts.Items.Add("French", intIconIndex)
                            lstFrontDarts.Items.Add("Shoulder", intIconIndex)
                            lstFrontDarts.Items.Add("Armscye", intIconIndex)
                            lstFrontDarts.Items.Add("Neckline", intIconIndex)
                        End If
                End Select
        End Select
    End Sub
    '==========================
    Friend Sub LoadPMB07BackDartsListBox()
        Dim intIconIndex As Integer = 6
        lstBackDarts.Items.Clear()
        ' The back dart list reads no style value, so it always holds these same two entries.
        lstBackDarts.Items.Add("No Darts", intIconIndex)
        lstBackDarts.Items.Add("Shoulder", intIconIndex)
    End Sub
    '==========================
    Friend Sub LoadPMB07FrontNecklinesListBox()
        Dim intIconIndex As Integer = 6
        lstFNeckStyles.Items.Clear()
        ' Front necklines depend only on the style text. Every branch starts with Jewel, and Case
        ' Else offers the widest set of ten.
        Select Case udtStyleText.UStyle
            Case "Arcs 1"
                ' Arcs 1 gets just two necklines.
                lstFNeckStyles.Items.Add("Jewel", intIconIndex)
                lstFNeckStyles.Items.Add("Boat", intIconIndex)
            Case "Asymmetry 1",
                 "Asymmetry 2",
                 "Circles 1"
                lstFNeckStyles.Items.Add("Jewel", intIconIndex)
                lstFNeckStyles.Items.Add("Jeweled Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Scoop", intIconIndex)
                lstFNeckStyles.Items.Add("Straight Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Curved Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Sweetheart", intIconIndex)
                lstFNeckStyles.Items.Add("Square", intIconIndex)
            Case "Diamonds 1"
                ' Diamonds 1 adds Sabrina to the eight entries given to the Asymmetry and Circles
                ' group.
                lstFNeckStyles.Items.Add("Jewel", intIconIndex)
                lstFNeckStyles.Items.Add("Jeweled Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Scoop", intIconIndex)
                lstFNeckStyles.Items.Add("Straight Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Curved Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Sweetheart", intIconIndex)
                lstFNeckStyles.Items.Add("Square", intIconIndex)
                lstFNeckStyles.Items.Add("Sabrina", intIconIndex)
            Case "Flower Power 1",
                 "Flower Power 2"
                ' Flower Power 1 and 2 get Jewel, Boat and Sabrina only.
                lstFNeckStyles.Items.Add("Jewel", intIconIndex)
                lstFNeckStyles.Items.Add("Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Sabrina", intIconIndex)
            Case "Rectangles 2",
                 "Squared Away",
                 "Stepped Inset Panel",
                 "Triangles 1"
                ' This group gets the full Case Else set minus Sabrina, nine entries.
                lstFNeckStyles.Items.Add("Jewel", intIconIndex)
                lstFNeckStyles.Items.Add("Jeweled Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Scoop", intIconIndex)
                lstFNeckStyles.Items.Add("Straight Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Curved Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Vee Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Sweetheart", intIconIndex)
                lstFNeckStyles.Items.Add("Square", intIconIndex)
            Case Else
                lstFNeckStyles.Items.Add("Jewel", intIconIndex)
                lstFNeckStyles.Items.Add("Jeweled Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Scoop", intIconIndex)
                lstFNeckStyles.Items.Add("Straight Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Curved Vee", intIconIndex)
                lstFNeckStyles.Items.Add("Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Vee Boat", intIconIndex)
                lstFNeckStyles.Items.Add("Sweetheart", intIconIndex)
                lstFNeckStyles.Items.Add("Square", intIconIndex)
                lstFNeckStyles.Items.Add("Sabrina", intIconIndex)
        End Select
    End Sub
    '==========================
    Friend Sub LoadPMB07BackNecklinesListBox()
        Dim intIconIndex As Integer = 6
        lstBNeckStyles.Items.Clear()
        Select Case udtStyleText.UStyle
            ' With no style text set, only Scoop and Straight are offered. Any non-empty style
            ' gets the five-entry list, which has Straight Vee rather than Straight.
            Case String.Empty
                lstBNeckStyles.Items.Add("Scoop", intIconIndex)
                lstBNeckStyles.Items.Add("Straight", intIconIndex)
            Case Else
                lstBNeckStyles.Items.Add("Jewel", intIconIndex)
                lstBNeckStyles.Items.Add("Scoop", intIconIndex)
                lstBNeckStyles.Items.Add("Straight Vee", intIconIndex)
                lstBNeckStyles.Items.Add("Curved Vee", intIconIndex)
                lstBNeckStyles.Items.Add("Square", intIconIndex)
        End Select
    End Sub
    '==========================
    Friend Sub LoadPMB07CollarStylesListBox()
        ' Collars use image index 7.
        Dim intIconIndex As Integer = 7
        ' This is the only routine in the module with error handling. An exception while filling
        ' the list is handed to GeneralError with this routine's name instead of reaching the
        ' caller.
        Try
            lstCollarStyles.Items.Clear()
            ' As with the front darts, the numeric front neckline code picks the collar set. Code
            ' 28 gives six entries, codes 3 and 16 give twelve including the Vee collars, and any
            ' other code gives fourteen.
            Select Case udtStyle.FNeckline
                Case 28
                    lstCollarStyles.Items.Add("No Collar", intIconIndex)
                    lstCollarStyles.Items.Add("Convertible", intIconIndex)
                    lstCollarStyles.Items.Add("Shirt", intIconIndex)
                    lstCollarStyles.Items.Add("Mandarin", intIconIndex)
                    lstCollarStyles.Items.Add("Nehru", intIconIndex)
                    lstCollarStyles.Items.Add("Knit Band", intIconIndex)
                Case 3, 16
                    lstCollarStyles.Items.Add("No Collar", intIconIndex)
                    lstCollarStyles.Items.Add("Binding", intIconIndex)
                    lstCollarStyles.Items.Add("Convertible", intIconIndex)
                    lstCollarStyles.Items.Add("Shirt", intIconIndex)
                    lstCollarStyles.Items.Add("Mandarin", intIconIndex)
                    lstCollarStyles.Items.Add("Nehru", intIconIndex)
                    lstCollarStyles.Items.Add("Italian", intIconIndex)
                    lstCollarStyles.Items.Add("Vee Neck", intIconIndex)
                    lstCollarStyles.Items.Add("Vee Notched", intIconIndex)
                    lstCollarStyles.Items.Add("Vee Star", intIconIndex)
                    lstCollarStyles.Items.Add("Vee Wing", intIconIndex)
                    lstCollarStyles.Items.Add("Vee Clover", intIconIndex)
                Case Else
                    lstCollarStyles.Items.Add("No Collar", intIconIndex)
                    lstCollarStyles.Items.Add("Binding", intIconIndex)
                    lstCollarStyles.Items.Add("Convertible", intIconIndex)
                    lstCollarStyles.Items.Add("Shirt", intIconIndex)
                    lstCollarStyles.Items.Add("Mandarin", intIconIndex)
                    lstCollarStyles.Items.Add("Band", intIconIndex)
                    lstCollarStyles.Items.Add("Cut On Band", intIconIndex)
                    lstCollarStyles.Items.Add("Nehru", intIconIndex)
                    lstCollarStyles.Items.Add("Knit Band", intIconIndex)
                    lstCollarStyles.Items.Add("Turtleneck", intIconIndex)
                    lstCollarStyles.Items.Add("Mock Turtleneck", intIconIndex)
                    lstCollarStyles.Items.Add("Flat", intIconIndex)
                    lstCollarStyles.Items.Add("Peter Pan", intIconIndex)
                    lstCollarStyles.Items.Add("Ribbing", intIconIndex)
            End Select
        Catch ex As Exception
            ' GetCurrentMethod.Name returns the name of the method it runs in, so the error report
            ' carries this routine's name without a hard-coded string.
            Dim strModName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strModName, ex)
        End Try
    End Sub
    '==========================
    Friend Sub LoadPMB07SleeveStylesListBox()
        Dim intIconIndex As Integer = 5
        lstSleeveStyles.Items.Clear()
        ' The armhole type code sets the sleeve choices. Code 4 allows only No Sleeve, Facing and
        ' Binding; 3 adds four sleeves to those; 2 adds nine; any other value gives the full
        ' nineteen.
        Select Case udtStyle.ArmholeType
            Case 4
                ' Every branch starts with the same three entries, so they keep the same places in
                ' the list whatever the armhole type.
                lstSleeveStyles.Items.Add("No Sleeve", intIconIndex)
                lstSleeveStyles.Items.Add("Facing", intIconIndex)
                lstSleeveStyles.Items.Add("Binding", intIconIndex)
            Case 2
                lstSleeveStyles.Items.Add("No Sleeve", intIconIndex)
                lstSleeveStyles.Items.Add("Facing", intIconIndex)
                lstSleeveStyles.Items.Add("Binding", intIconIndex)
                lstSleeveStyles.Items.Add("Set In", intIconIndex)
                lstSleeveStyles.Items.Add("Bell", intIconIndex)
                lstSleeveStyles.Items.Add("Cap", intIconIndex)
                lstSleeveStyles.Items.Add("Darted Split", intIconIndex)
                lstSleeveStyles.Items.Add("Half Circle", intIconIndex)
                lstSleeveStyles.Items.Add("Mondrian", intIconIndex)
                lstSleeveStyles.Items.Add("Ruffle", intIconIndex)
                lstSleeveStyles.Items.Add("Shaped Two Piece", intIconIndex)
                lstSleeveStyles.Items.Add("Short Flange", intIconIndex)
            Case 3
                lstSleeveStyles.Items.Add("No Sleeve", intIconIndex)
                lstSleeveStyles.Items.Add("Facing", intIconIndex)
                lstSleeveStyles.Items.Add("Binding", intIconIndex)
                lstSleeveStyles.Items.Add("Set In", intIconIndex)
                lstSleeveStyles.Items.Add("Cap", intIconIndex)
                lstSleeveStyles.Items.Add("Darted Split", intIconIndex)
                lstSleeveStyles.Items.Add("Ruffle", intIconIndex)
            Case Else
                lstSleeveStyles.Items.Add("No Sleeve", intIconIndex)
                lstSleeveStyles.Items.Add("Facing", intIconIndex)
                lstSleeveStyles.Items.Add("Binding", intIconIndex)
                lstSleeveStyles.Items.Add("Set In", intIconIndex)
                lstSleeveStyles.Items.Add("Bell", intIconIndex)
                lstSleeveStyles.Items.Add("Cap", intIconIndex)
                lstSleeveStyles.Items.Add("Darted Cap", intIconIndex)
                lstSleeveStyles.Items.Add("Darted Split", intIconIndex)
                lstSleeveStyles.Items.Add("Half Circle", intIconIndex)
                lstSleeveStyles.Items.Add("Mondrian", intIconIndex)
                lstSleeveStyles.Items.Add("Petal", intIconIndex)
                lstSleeveStyles.Items.Add("Puff", intIconIndex)
                lstSleeveStyles.Items.Add("Puffed Cap", intIconIndex)
                lstSleeveStyles.Items.Add("Ruffle", intIconIndex)
                lstSleeveStyles.Items.Add("Shaped Two Piece", intIconIndex)
                lstSleeveStyles.Items.Add("Short Flange", intIconIndex)
                lstSleeveStyles.Items.Add("Slit", intIconIndex)
                lstSleeveStyles.Items.Add("2-Piece Curved", intIconIndex)
                lstSleeveStyles.Items.Add("3-Piece Curved", intIconIndex)
        End Select
    End Sub
    '==========================
    Friend Sub LoadPMB07SleeveTreatmentListBox()
        ' Sleeve treatments read no style value, so the list is always the same six entries.
        Dim intIconIndex As Integer = 5
        lstSleeveTreatments.Items.Clear()
        lstSleeveTreatments.Items.Add("No Treatment", intIconIndex)
        lstSleeveTreatments.Items.Add("Chevron", intIconIndex)
        lstSleeveTreatments.Items.Add("Diamond Inset", intIconIndex)
        lstSleeveTreatments.Items.Add("Pointed", intIconIndex)
        lstSleeveTreatments.Items.Add("Rounded", intIconIndex)
        lstSleeveTreatments.Items.Add("Stepped", intIconIndex)
        ' Refilling this list also resets the stored treatment to code 0 and the text "No
        ' Treatment", discarding any earlier choice each time it is called. A caller that needs to
        ' keep a treatment has to restore it after this call.
        udtStyle.SleeveTreatment = 0
        udtStyleText.SleeveTreatment = "No Treatment"
        ' The selection is set from the text just stored, which keeps the list in step with the
        ' reset record.
        lstSleeveTreatments.SelectedItem = udtStyleText.SleeveTreatment
    End Sub
    '==========================
End Module
