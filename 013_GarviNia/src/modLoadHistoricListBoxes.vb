' Fills a shared styles list box with one of four fixed groups of style names, and turns a chosen
' style name into a picture key. Each group has a pair of subs with the same number: a
' LoadPMBnnStylesListBox sub that writes the display names, and a LoadPMBnnImage sub that
' recognises those same names. The Image subs read the shared udtStyleText.UStyle and write the
' shared udtStyle.StylePic. Each key is the display name with its spaces and any "th" ordinal
' suffix removed. The names in each pair must therefore match, or a listed style will never get a
' picture key.
Imports DevExpress.XtraEditors

''' <summary>
''' The module keeps no state of its own; every sub works on the global lstMainStyles control and
''' the udtStyleText and udtStyle structures. Running a list sub and then the Image sub from a
''' different group leaves StylePic untouched for any name outside that group.
''' </summary>
Module modLoadHistoricListBoxes

    ' LOAD DATA INTO STYLE LISTBOX
    
    Friend Sub LoadPMB01StylesListBox()

        ' Every row in this group is added with this same value of 1 as the second argument, so
        ' all entries share one image setting. Changing it here changes it for the whole list.
        Dim intImageIndex As Integer = 1

        Try
            ' The list is cleared first because all four list subs share one control. Without
            ' this, switching groups would append the new names after the old ones, and reloading
            ' a group would duplicate its entries.
            modGlobalControls.lstMainStyles.Items.Clear()

            ' Rows appear in the order they are added. Each text must match a Case string in
            ' LoadPMB01Image exactly, or choosing it will not set a picture key. This group adds
            ' 30 names, and LoadPMB01Image has 30 cases.
            modGlobalControls.lstMainStyles.Items.Add("Egyptian Sheath", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Roman Dalmatic", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Romanesque Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Byzantine Stola", intImageIndex)
            ' For names with a century prefix, the matching picture key keeps only the digits. For
            ' example, "11th Tunic" in LoadPMB01Image becomes "11Tunic".
            modGlobalControls.lstMainStyles.Items.Add("11th Tunic", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("11th Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("12th Early Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("12th Bliaut 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("12th Bliaut 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("12th Bliaut 3", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("12th Bliaut Corsage", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("12th Late Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("13th Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("14th Side Lace Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("14th Sideless Gown 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("14th Sideless Gown 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("14th Cotehardie", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("14th Kirtle", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("15th Houppelande", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("15th Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("15th Kirtle", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("15th Late Gown", intImageIndex)
            ' Names without a century prefix come after the dated ones. Their picture keys only
            ' lose their spaces, so "Mantle 1" becomes "Mantle1".
            modGlobalControls.lstMainStyles.Items.Add("Kalasiris", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Mantle 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Mantle 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Cyclas", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Surcote 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Surcote 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pellison 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pellison 2", intImageIndex)

        Catch ex As Exception
            ' If any Add throws, Clear has already run, so the list keeps only the rows added
            ' before the failure. The exception is not rethrown.
            Dim strProcName As String
            ' GetCurrentMethod.Name returns the name of this sub, here "LoadPMB01StylesListBox".
            ' This lets GeneralError report which loader failed without a hard-coded string.
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the shared list with the second group of 18 names. It follows the same clear, add
    ''' and catch pattern as the first loader, and its names pair with the cases in LoadPMB02Image.
    ''' </summary>
    Friend Sub LoadPMB02StylesListBox()

        Dim intImageIndex As Integer = 1

        Try
            ' Clearing here removes whatever group was shown before, so only these 18 names remain
            ' after a successful run.
            modGlobalControls.lstMainStyles.Items.Clear()

            ' The dated gowns come first in century order, followed by undated outer garments. Any
            ' text edited here must also be edited in the matching Case of LoadPMB02Image.
            modGlobalControls.lstMainStyles.Items.Add("16th Early Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("16th Empire Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("16th Mid Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("16th Late Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("17th Early Gown 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("17th Early Gown 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("17th Mid Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("17th Mantua", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("18th Early Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("18th Late Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("18th Chemise Reine", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("19th Early Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("19th Mid Gown 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("19th Mid Gown 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("19th Late Gown", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Cloak", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Surcote 3", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Surcote 4", intImageIndex)

        Catch ex As Exception
            Dim strProcName As String
            ' Reports this sub's own name, "LoadPMB02StylesListBox", to GeneralError. This keeps
            ' errors from the four near-identical loaders apart.
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the largest group, 44 names, into the shared list. It uses the same single image value
    ''' and the same error handling as the other loaders.
    ''' </summary>
    Friend Sub LoadPMB03StylesListBox()

        Dim intImageIndex As Integer = 1

        Try
            ' Clearing first matters most here, because appending 44 rows to an already loaded
            ' group would make a long list with mixed groups.
            modGlobalControls.lstMainStyles.Items.Clear()


            ' The list order here differs from the Case order in LoadPMB03Image, for example for
            ' the dated corsets and "Waist Cincher". That is harmless because matching is by text,
            ' not by position.
            modGlobalControls.lstMainStyles.Items.Add("Classic Chemise", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Dolman Chemise", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Yoked Chemise", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Raglan Chemise", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Shift", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Chemisette", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Partlet", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Sleeveless Partlet", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Gathered Partlet", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Drawers", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Combination", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Bliaut Corset", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("16th Early Corset 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("16th Early Corset 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("16th Late Corset", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("17th Corset 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("17th Corset 2", intImageIndex)
            ' The dated corset rows follow the same key rule as the gowns, so "18th Corset"
            ' becomes "18Corset" when it is selected.
            modGlobalControls.lstMainStyles.Items.Add("18th Corset", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Waist Cincher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Renaissance Stay", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Wheel Farthingale", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Panier", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Crinoline", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Dirndl", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Petticoat", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pocket Hoop", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Hoop Skirt", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Petticoat Bustle", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Ruffled Bustle", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Ruched Bustle", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Half Bustle", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Triangle Stomacher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Square Stomacher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Shaped Stomacher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Arrow Stomacher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Tabbed Stomacher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Butterfly Stomacher", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pad 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pad 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pad 3", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pad 4", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pad 5", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Pad 6", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Roll Pad", intImageIndex)

        Catch ex As Exception
            Dim strProcName As String
            ' Passes "LoadPMB03StylesListBox" to GeneralError. The partial list left after a
            ' failure then belongs to this group.
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the fourth group of 14 names into the shared list. It uses the same pattern as the
    ''' other loaders and pairs with LoadPMB04Image.
    ''' </summary>
    Friend Sub LoadPMB04StylesListBox()

        Dim intImageIndex As Integer = 1

        Try
            ' Clears any earlier group so that only these 14 names stay selectable.
            modGlobalControls.lstMainStyles.Items.Clear()

            ' These undated names map to keys without spaces, such as "Liripipe Hood" to
            ' "LiripipeHood". Single-word names such as "Barbette" keep the same text as their
            ' key.
            modGlobalControls.lstMainStyles.Items.Add("Barbette", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Bucket Templers", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Coif 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Coif 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Coif 3", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Coif 4", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Fillet", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Hennin", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Liripipe Hood", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Snood 1", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Snood 2", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Tailed Cap", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Templers", intImageIndex)
            modGlobalControls.lstMainStyles.Items.Add("Wimple", intImageIndex)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Reports "LoadPMB04StylesListBox" to GeneralError, after which the sub returns with
            ' whatever rows were added before the exception.
            Call GeneralError(strProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Converts the current style name into its picture key by comparing udtStyleText.UStyle with
    ''' each literal name from the first group. If no case matches, there is no Case Else, so
    ''' StylePic keeps its previous value and may still point to a picture from an earlier
    ''' selection. Unlike the list loaders, this sub has no Try block, so any exception goes back to
    ''' the caller.
    ''' </summary>
    Friend Sub LoadPMB01Image()

        ' Each Case Is = compares the whole string, so a name with an extra space or different
        ' wording matches nothing and falls through.
        Select Case udtStyleText.UStyle
            Case Is = "Egyptian Sheath"
                udtStyle.StylePic = "EgyptianSheath"
            Case Is = "Roman Dalmatic"
                udtStyle.StylePic = "RomanDalmatic"
            Case Is = "Romanesque Gown"
                udtStyle.StylePic = "RomanesqueGown"
            Case Is = "Byzantine Stola"
                udtStyle.StylePic = "ByzantineStola"
            Case Is = "11th Tunic"
                ' Worked example: UStyle "11th Tunic" matches this case, and StylePic becomes
                ' "11Tunic". The "th" and the space are dropped, and the number stays in front.
                udtStyle.StylePic = "11Tunic"
            Case Is = "11th Gown"
                udtStyle.StylePic = "11Gown"
            Case Is = "12th Early Gown"
                udtStyle.StylePic = "12EarlyGown"
            Case Is = "12th Bliaut 1"
                udtStyle.StylePic = "12Bliaut1"
            Case Is = "12th Bliaut 2"
                udtStyle.StylePic = "12Bliaut2"
            Case Is = "12th Bliaut 3"
                udtStyle.StylePic = "12Bliaut3"
            Case Is = "12th Bliaut Corsage"
                udtStyle.StylePic = "12BliautCorsage"
            Case Is = "12th Late Gown"
                udtStyle.StylePic = "12LateGown"
            Case Is = "13th Gown"
                udtStyle.StylePic = "13Gown"
            Case Is = "14th Side Lace Gown"
                udtStyle.StylePic = "14SideLaceGown"
            Case Is = "14th Sideless Gown 1"
                ' Numbered variants keep their trailing digit in the key. "14th Sideless Gown 1"
                ' gives "14SidelessGown1", which keeps it apart from "14SidelessGown2" below.
                udtStyle.StylePic = "14SidelessGown1"
            Case Is = "14th Sideless Gown 2"
                udtStyle.StylePic = "14SidelessGown2"
            Case Is = "14th Cotehardie"
                udtStyle.StylePic = "14Cotehardie"
            Case Is = "14th Kirtle"
                udtStyle.StylePic = "14Kirtle"
            Case Is = "15th Houppelande"
                udtStyle.StylePic = "15Houppelande"
            Case Is = "15th Gown"
                udtStyle.StylePic = "15Gown"
            Case Is = "15th Kirtle"
                udtStyle.StylePic = "15Kirtle"
            Case Is = "15th Late Gown"
                udtStyle.StylePic = "15LateGown"
            Case Is = "Kalasiris"
                udtStyle.StylePic = "Kalasiris"
            Case Is = "Mantle 1"
                udtStyle.StylePic = "Mantle1"
            Case Is = "Mantle 2"
                udtStyle.StylePic = "Mantle2"
            Case Is = "Cyclas"
                udtStyle.StylePic = "Cyclas"
            Case Is = "Surcote 1"
                udtStyle.StylePic = "Surcote1"
            Case Is = "Surcote 2"
                udtStyle.StylePic = "Surcote2"
            Case Is = "Pellison 1"
                udtStyle.StylePic = "Pellison1"
            Case Is = "Pellison 2"
                udtStyle.StylePic = "Pellison2"
        End Select
    End Sub

    ''' <summary>
    ''' Maps names from the second group to picture keys in the same way as LoadPMB01Image. Its 18
    ''' cases match the 18 names added by LoadPMB02StylesListBox.
    ''' </summary>
    Friend Sub LoadPMB02Image()

        ' A name from any other group matches none of these cases and leaves StylePic unchanged.
        ' The caller has to pair the Image sub with the group that is currently loaded.
        Select Case udtStyleText.UStyle
            Case Is = "16th Early Gown"
                udtStyle.StylePic = "16EarlyGown"
            Case Is = "16th Empire Gown"
                udtStyle.StylePic = "16EmpireGown"
            Case Is = "16th Mid Gown"
                udtStyle.StylePic = "16MidGown"
            Case Is = "16th Late Gown"
                udtStyle.StylePic = "16LateGown"
            Case Is = "17th Early Gown 1"
                ' Example: "17th Early Gown 1" becomes "17EarlyGown1", with the century digits
                ' first, then the words, then the variant digit.
                udtStyle.StylePic = "17EarlyGown1"
            Case Is = "17th Early Gown 2"
                udtStyle.StylePic = "17EarlyGown2"
            Case Is = "17th Mid Gown"
                udtStyle.StylePic = "17MidGown"
            Case Is = "17th Mantua"
                udtStyle.StylePic = "17Mantua"
            Case Is = "18th Early Gown"
                udtStyle.StylePic = "18EarlyGown"
            Case Is = "18th Late Gown"
                udtStyle.StylePic = "18LateGown"
            Case Is = "18th Chemise Reine"
                udtStyle.StylePic = "18ChemiseReine"
            Case Is = "19th Early Gown"
                udtStyle.StylePic = "19EarlyGown"
            Case Is = "19th Mid Gown 1"
                udtStyle.StylePic = "19MidGown1"
            Case Is = "19th Mid Gown 2"
                udtStyle.StylePic = "19MidGown2"
            Case Is = "19th Late Gown"
                udtStyle.StylePic = "19LateGown"
            Case Is = "Cloak"
                ' This undated name is a single word, so its key is the same text, "Cloak".
                udtStyle.StylePic = "Cloak"
            Case Is = "Surcote 3"
                udtStyle.StylePic = "Surcote3"
            Case Is = "Surcote 4"
                udtStyle.StylePic = "Surcote4"
        End Select
    End Sub

    ''' <summary>
    ''' Maps the 44 names of the third group to picture keys. The cases follow their own order,
    ''' which differs from the list order, but each name appears in only one case, so order does not
    ''' change the result.
    ''' </summary>
    Friend Sub LoadPMB03Image()

        ' With no Case Else, a name that is not in this group leaves StylePic as it was, the same
        ' as in the other Image subs.
        Select Case udtStyleText.UStyle
            Case Is = "Classic Chemise"
                udtStyle.StylePic = "ClassicChemise"
            Case Is = "Dolman Chemise"
                udtStyle.StylePic = "DolmanChemise"
            Case Is = "Yoked Chemise"
                udtStyle.StylePic = "YokedChemise"
            Case Is = "Raglan Chemise"
                udtStyle.StylePic = "RaglanChemise"
            Case Is = "Shift"
                udtStyle.StylePic = "Shift"
            Case Is = "Chemisette"
                udtStyle.StylePic = "Chemisette"
            Case Is = "Partlet"
                udtStyle.StylePic = "Partlet"
            Case Is = "Sleeveless Partlet"
                udtStyle.StylePic = "SleevelessPartlet"
            Case Is = "Gathered Partlet"
                udtStyle.StylePic = "GatheredPartlet"
            Case Is = "Drawers"
                udtStyle.StylePic = "Drawers"
            Case Is = "Combination"
                udtStyle.StylePic = "Combination"
            Case Is = "Waist Cincher"
                ' "Waist Cincher" is checked earlier here than its position in the list. This has
                ' no effect, because Select Case stops at the first case whose text matches.
                udtStyle.StylePic = "WaistCincher"
            Case Is = "Bliaut Corset"
                udtStyle.StylePic = "BliautCorset"
            Case Is = "Renaissance Stay"
                udtStyle.StylePic = "RenaissanceStay"
            Case Is = "Wheel Farthingale"
                udtStyle.StylePic = "WheelFarthingale"
            Case Is = "Panier"
                udtStyle.StylePic = "Panier"
            Case Is = "Pocket Hoop"
                udtStyle.StylePic = "PocketHoop"
            Case Is = "Hoop Skirt"
                udtStyle.StylePic = "HoopSkirt"
            Case Is = "Crinoline"
                udtStyle.StylePic = "Crinoline"
            Case Is = "Petticoat"
                udtStyle.StylePic = "Petticoat"
            Case Is = "Dirndl"
                udtStyle.StylePic = "Dirndl"
            Case Is = "Petticoat Bustle"
                udtStyle.StylePic = "PetticoatBustle"
            Case Is = "Ruffled Bustle"
                udtStyle.StylePic = "RuffledBustle"
            Case Is = "Ruched Bustle"
                udtStyle.StylePic = "RuchedBustle"
            Case Is = "Half Bustle"
                udtStyle.StylePic = "HalfBustle"
            Case Is = "Triangle Stomacher"
                udtStyle.StylePic = "TriangleStomacher"
            Case Is = "Square Stomacher"
                udtStyle.StylePic = "SquareStomacher"
            Case Is = "Shaped Stomacher"
                udtStyle.StylePic = "ShapedStomacher"
            Case Is = "Arrow Stomacher"
                udtStyle.StylePic = "ArrowStomacher"
            Case Is = "Tabbed Stomacher"
                udtStyle.StylePic = "TabbedStomacher"
            Case Is = "Butterfly Stomacher"
                udtStyle.StylePic = "ButterflyStomacher"
            Case Is = "Pad 1"
                ' The six numbered pads map to "Pad1" through "Pad6", each with the space removed
                ' before the digit.
                udtStyle.StylePic = "Pad1"
            Case Is = "Pad 2"
                udtStyle.StylePic = "Pad2"
            Case Is = "Pad 3"
                udtStyle.StylePic = "Pad3"
            Case Is = "Pad 4"
                udtStyle.StylePic = "Pad4"
            Case Is = "Pad 5"
                udtStyle.StylePic = "Pad5"
            Case Is = "Pad 6"
                udtStyle.StylePic = "Pad6"
            Case Is = "Roll Pad"
                udtStyle.StylePic = "RollPad"
            ' The dated corsets are grouped at the end of this Select. "16th Early Corset 1" gives
            ' "16EarlyCorset1", following the same century rule as the gowns.
            Case Is = "16th Early Corset 1"
                udtStyle.StylePic = "16EarlyCorset1"
            Case Is = "16th Early Corset 2"
                udtStyle.StylePic = "16EarlyCorset2"
            Case Is = "16th Late Corset"
                udtStyle.StylePic = "16LateCorset"
            Case Is = "17th Corset 1"
                udtStyle.StylePic = "17Corset1"
            Case Is = "17th Corset 2"
                udtStyle.StylePic = "17Corset2"
            Case Is = "18th Corset"
                ' "18th Corset" becomes "18Corset", the last key this sub can set.
                udtStyle.StylePic = "18Corset"
        End Select
    End Sub

    ''' <summary>
    ''' Maps the 14 names of the fourth group to picture keys. It reads UStyle and writes StylePic
    ''' in the same way as the other three Image subs, with no error handling of its own.
    ''' </summary>
    Friend Sub LoadPMB04Image()

        ' Only the exact names added by LoadPMB04StylesListBox match here. Any other value leaves
        ' the earlier picture key in place.
        Select Case udtStyleText.UStyle
            Case Is = "Barbette"
                udtStyle.StylePic = "Barbette"
            Case Is = "Bucket Templers"
                udtStyle.StylePic = "BucketTemplers"
            Case Is = "Coif 1"
                udtStyle.StylePic = "Coif1"
            Case Is = "Coif 2"
                udtStyle.StylePic = "Coif2"
            Case Is = "Coif 3"
                udtStyle.StylePic = "Coif3"
            Case Is = "Coif 4"
                udtStyle.StylePic = "Coif4"
            Case Is = "Fillet"
                udtStyle.StylePic = "Fillet"
            Case Is = "Hennin"
                udtStyle.StylePic = "Hennin"
            Case Is = "Liripipe Hood"
                udtStyle.StylePic = "LiripipeHood"
            Case Is = "Snood 1"
                ' Numbered variants such as "Snood 1" keep their digit, giving "Snood1". This
                ' keeps the two snood keys distinct.
                udtStyle.StylePic = "Snood1"
            Case Is = "Snood 2"
                udtStyle.StylePic = "Snood2"
            Case Is = "Tailed Cap"
                udtStyle.StylePic = "TailedCap"
            Case Is = "Templers"
                udtStyle.StylePic = "Templers"
            Case Is = "Wimple"
                ' "Wimple" is its own key. It is the last case, so if UStyle matches nothing in
                ' the group, control leaves the Select without any assignment.
                udtStyle.StylePic = "Wimple"
         End Select
    End Sub

End Module
