' Fills two DevExpress list box controls with the collar and skirt styles offered for the current
' garment. The collar list depends only on the style name in udtStyleText.UStyle. The skirt list
' checks that name first, then udtStyle.ULength, WaistFit, UClosure, NumFTorsoDarts and the front
' and back waist styles. Neither method takes parameters, so udtStyleText and udtStyle must be set
' before either is called. Each method clears its list before adding items, so calling it again
' replaces the choices rather than appending to them. Any exception is passed to GeneralError with
' the procedure's name.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Module modLoadListBoxes
    ' ******************************************************************************************************
    '   Procedure:  LoadHistoricCollarsListBox
    '   Purpose:    loads the collars list box
    '   Created:    01/16/12
    '   Revisions:
    ' ******************************************************************************************************
    Friend Sub LoadHistoricCollarsListBox()
        ' Image index passed as the second argument of every Add call below, so each collar item
        ' is shown with the same image from the control's image list.
        Dim Img As Integer = 3

        ' If an Add call throws, the items added before it stay in the list, because the catch
        ' block does not clear it again.
        Try
            ' ================================================
            '   clear fields
            ' ================================================
            lstCollarStyles.Items.Clear()

            ' The match is on the whole style name, so a name with any other spelling falls
            ' through to Case Else. Every branch adds "No Collar" first, so index 0 of the list
            ' always holds that entry.
            Select Case udtStyleText.UStyle
                ' Items are added in display order. Inserting or reordering an entry shifts the
                ' index of every item after it.
                Case "19th Mid Gown 1"
                    lstCollarStyles.Items.Add("No Collar", Img)
                    lstCollarStyles.Items.Add("Scalloped", Img)
                    lstCollarStyles.Items.Add("Pelerine", Img)
                    lstCollarStyles.Items.Add("Flat", Img)

                ' This list has the same count as the "19th Late Gown" list below and holds the
                ' same four names, but in a different order. The two are kept separate because the
                ' order decides each item's index.
                Case "19th Mid Gown 2"
                    lstCollarStyles.Items.Add("No Collar", Img)
                    lstCollarStyles.Items.Add("Peter Pan", Img)
                    lstCollarStyles.Items.Add("Ruffle", Img)
                    lstCollarStyles.Items.Add("Stand", Img)

                Case "19th Late Gown"
                    lstCollarStyles.Items.Add("No Collar", Img)
                    lstCollarStyles.Items.Add("Stand", Img)
                    lstCollarStyles.Items.Add("Ruffle", Img)
                    lstCollarStyles.Items.Add("Peter Pan", Img)

                ' Chemisette offers the six-item list, the widest except the Partlet list.
                Case "Chemisette"
                    lstCollarStyles.Items.Add("No Collar", Img)
                    lstCollarStyles.Items.Add("Stand", Img)
                    lstCollarStyles.Items.Add("Peter Pan", Img)
                    lstCollarStyles.Items.Add("Ruffle", Img)
                    lstCollarStyles.Items.Add("Flat", Img)
                    lstCollarStyles.Items.Add("Scalloped", Img)

                ' The two Partlet names share one seven-item list. Only here are the stand collars
                ' split into "Cut On Stand" and "Sewn On Stand".
                Case "Partlet", "Sleeveless Partlet"
                    lstCollarStyles.Items.Add("No Collar", Img)
                    lstCollarStyles.Items.Add("Cut On Stand", Img)
                    lstCollarStyles.Items.Add("Sewn On Stand", Img)
                    lstCollarStyles.Items.Add("Peter Pan", Img)
                    lstCollarStyles.Items.Add("Flat", Img)
                    lstCollarStyles.Items.Add("Scalloped", Img)
                    lstCollarStyles.Items.Add("Ruffle", Img)

                ' Any unlisted style, including an empty name, still gets a one-item list, so the
                ' control is never left empty after a successful run.
                Case Else
                    lstCollarStyles.Items.Add("No Collar", Img)
            End Select

        Catch ex As Exception
            ' GetCurrentMethod().Name gives "LoadHistoricCollarsListBox", so GeneralError is told
            ' which loader failed without a hard-coded string that could drift from a renamed
            ' method.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ' ******************************************************************************************************
    '   Procedure:  LoadDressSkirtsListBox
    '   Purpose:    loads the skirts list box
    '   Created:    01/16/12
    '   Revisions:
    ' ******************************************************************************************************
    Friend Sub LoadDressSkirtsListBox()
        ' Image index shared by every skirt item; it differs from the collar list's index, so the
        ' two lists show different images.
        Dim Img As Integer = 4

        ' As with the collars, a failure partway through leaves the items already added, and
        ' GeneralError receives the procedure name.
        Try
            ' ================================================
            '   clear fields
            ' ================================================
            lstSkirtStyles.Items.Clear()

            ' The style name is checked before any udtStyle field, so "Wrap Dress" always gets
            ' exactly Classic and Gored, whatever the length, fit, closure or waist settings.
            Select Case udtStyleText.UStyle
                Case "Wrap Dress"
                    lstSkirtStyles.Items.Add("Classic", Img)
                    lstSkirtStyles.Items.Add("Gored", Img)

                Case Else
                    ' ULength chooses the family of lists. Values 1 and 2 share a branch, and 3
                    ' and 4 have their own. Any other value matches no case, so the list stays
                    ' empty after the Clear.
                    Select Case udtStyle.ULength
                        Case 1, 2
                            ' A WaistFit of 2 gets its own list, which ignores UClosure. Every
                            ' other fit value goes on to the closure checks below.
                            Select Case udtStyle.WaistFit
                                Case 2
                                    lstSkirtStyles.Items.Add("Classic", Img)
                                    ' Trouser Pleats appears here only when the front torso dart
                                    ' count is positive. In the closure-based lists below it is
                                    ' offered without that check.
                                    If udtStyle.NumFTorsoDarts > 0 Then
                                        lstSkirtStyles.Items.Add("Trouser Pleats", Img)
                                    End If
                                    ' Throughout this method, "both waist styles equal 1" gates
                                    ' the fuller styles such as Knife Pleats, Circle,
                                    ' Handkerchief, Eight Panel and Draped. The test is repeated
                                    ' before each item rather than grouped, so each item keeps its
                                    ' place in the list order.
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Knife Pleats", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Gathered", Img)
                                    lstSkirtStyles.Items.Add("Gored", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Circle", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Yoked", Img)
                                    lstSkirtStyles.Items.Add("Inset Hem", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Handkerchief", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Tiered", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Eight Panel", Img)
                                    End If
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Draped", Img)
                                    End If
                                    ' Worked example: with FWaistStyle 1, BWaistStyle 2 and no
                                    ' front darts, this branch yields Classic, Gathered, Gored,
                                    ' Yoked, Inset Hem, Tiered and Wrap, 7 items. With both waist
                                    ' styles 1 and darts present, it yields all 13 items.
                                    lstSkirtStyles.Items.Add("Wrap", Img)

                                Case Else
                                    ' UClosure values 0 and 5 share the widest list. Value 3 gets
                                    ' a shorter list, and every other value gets the shortest one.
                                    Select Case udtStyle.UClosure
                                        Case 0, 5
                                            lstSkirtStyles.Items.Add("Classic", Img)
                                            ' Unlike the WaistFit 2 branch, Trouser Pleats and Box
                                            ' Pleats are added here without any dart or waist
                                            ' condition.
                                            lstSkirtStyles.Items.Add("Trouser Pleats", Img)
                                            lstSkirtStyles.Items.Add("Box Pleats", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Knife Pleats", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Gathered", Img)
                                            lstSkirtStyles.Items.Add("Gored", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Circle", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Yoked", Img)
                                            ' Slinky, A-Line and Scarf Hem appear only in these
                                            ' closure-based lists for lengths 1 and 2; Chevron
                                            ' appears only in the 0/5 and 3 lists. A-Line and
                                            ' Scarf Hem also appear in the Case Else list; Slinky
                                            ' and Chevron do not.
                                            lstSkirtStyles.Items.Add("Slinky", Img)
                                            lstSkirtStyles.Items.Add("A-Line", Img)
                                            lstSkirtStyles.Items.Add("Inset Hem", Img)
                                            lstSkirtStyles.Items.Add("Scarf Hem", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Handkerchief", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Tiered", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Flounced", Img)
                                            End If
                                            ' Chevron and Asymmetrical are added unconditionally,
                                            ' between the gated Flounced and Eight Panel entries.
                                            lstSkirtStyles.Items.Add("Chevron", Img)
                                            lstSkirtStyles.Items.Add("Asymmetrical", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Eight Panel", Img)
                                            End If
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Draped", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Wrap", Img)

                                        ' Closure 3 has the same head as the 0/5 list but drops
                                        ' Flounced, Asymmetrical, Draped and Wrap. Eight Panel
                                        ' remains the last, gated entry.
                                        Case 3
                                            lstSkirtStyles.Items.Add("Classic", Img)
                                            lstSkirtStyles.Items.Add("Trouser Pleats", Img)
                                            lstSkirtStyles.Items.Add("Box Pleats", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Knife Pleats", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Gathered", Img)
                                            lstSkirtStyles.Items.Add("Gored", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Circle", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Yoked", Img)
                                            lstSkirtStyles.Items.Add("Slinky", Img)
                                            lstSkirtStyles.Items.Add("A-Line", Img)
                                            lstSkirtStyles.Items.Add("Inset Hem", Img)
                                            lstSkirtStyles.Items.Add("Scarf Hem", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Handkerchief", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Tiered", Img)
                                            lstSkirtStyles.Items.Add("Chevron", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Eight Panel", Img)
                                            End If

                                        ' Any other closure value gives no Knife Pleats, Slinky,
                                        ' Tiered, Chevron, Eight Panel, Flounced, Asymmetrical,
                                        ' Draped or Wrap. With both waist styles 1 it has 11
                                        ' items, otherwise 9.
                                        Case Else
                                            lstSkirtStyles.Items.Add("Classic", Img)
                                            lstSkirtStyles.Items.Add("Trouser Pleats", Img)
                                            lstSkirtStyles.Items.Add("Box Pleats", Img)
                                            lstSkirtStyles.Items.Add("Gathered", Img)
                                            lstSkirtStyles.Items.Add("Gored", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Circle", Img)
                                            End If
                                            lstSkirtStyles.Items.Add("Yoked", Img)
                                            lstSkirtStyles.Items.Add("A-Line", Img)
                                            lstSkirtStyles.Items.Add("Inset Hem", Img)
                                            lstSkirtStyles.Items.Add("Scarf Hem", Img)
                                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                                lstSkirtStyles.Items.Add("Handkerchief", Img)
                                            End If
                                    End Select
                            End Select

                        ' Length 3 has no WaistFit test and goes straight to UClosure. A single
                        ' "Pleated" entry replaces the separate Trouser Pleats and Box Pleats
                        ' entries used for lengths 1 and 2.
                        Case 3
                            Select Case udtStyle.UClosure
                                ' With both waist styles 1 this list has 13 items: Classic,
                                ' Pleated, Knife Pleats, Gathered, Gored, Circle, Yoked, Scarf
                                ' Hem, Handkerchief, Flounced, Eight Panel, Draped and Wrap.
                                ' Without that pairing it has 7 items: Classic, Pleated, Gathered,
                                ' Gored, Yoked, Scarf Hem and Wrap.
                                Case 0, 5
                                    lstSkirtStyles.Items.Add("Classic", Img)
                                    lstSkirtStyles.Items.Add("Pleated", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Knife Pleats", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Gathered", Img)
                                    lstSkirtStyles.Items.Add("Gored", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Circle", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Yoked", Img)
                                    lstSkirtStyles.Items.Add("Scarf Hem", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Handkerchief", Img)
                                    End If
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Flounced", Img)
                                    End If
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Eight Panel", Img)
                                    End If
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Draped", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Wrap", Img)

                                ' Closure 3 at this length omits Flounced, Draped and Wrap, so it
                                ' has 10 items when both waist styles are 1 and 6 otherwise.
                                Case 3
                                    lstSkirtStyles.Items.Add("Classic", Img)
                                    lstSkirtStyles.Items.Add("Pleated", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Knife Pleats", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Gathered", Img)
                                    lstSkirtStyles.Items.Add("Gored", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Circle", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Yoked", Img)
                                    lstSkirtStyles.Items.Add("Scarf Hem", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Handkerchief", Img)
                                    End If
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Eight Panel", Img)
                                    End If

                                ' Any other closure value at length 3 gives Classic, Pleated,
                                ' Gathered, Gored, Yoked and Scarf Hem, plus Circle and
                                ' Handkerchief when both waist styles are 1.
                                Case Else
                                    lstSkirtStyles.Items.Add("Classic", Img)
                                    lstSkirtStyles.Items.Add("Pleated", Img)
                                    lstSkirtStyles.Items.Add("Gathered", Img)
                                    lstSkirtStyles.Items.Add("Gored", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Circle", Img)
                                    End If
                                    lstSkirtStyles.Items.Add("Yoked", Img)
                                    lstSkirtStyles.Items.Add("Scarf Hem", Img)
                                    If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                        lstSkirtStyles.Items.Add("Handkerchief", Img)
                                    End If
                            End Select

                        ' Length 4 ignores both WaistFit and UClosure. It is the only branch where
                        ' Wrap also needs both waist styles to be 1. Worked example: with
                        ' FWaistStyle 2, only Classic, Gathered and Gored are added. With both
                        ' waist styles 1, the list grows to 8 items, adding Knife Pleats, Circle,
                        ' Handkerchief, Draped and Wrap.
                        Case 4
                            lstSkirtStyles.Items.Add("Classic", Img)
                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                lstSkirtStyles.Items.Add("Knife Pleats", Img)
                            End If
                            lstSkirtStyles.Items.Add("Gathered", Img)
                            lstSkirtStyles.Items.Add("Gored", Img)
                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                lstSkirtStyles.Items.Add("Circle", Img)
                            End If
                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                lstSkirtStyles.Items.Add("Handkerchief", Img)
                            End If
                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                lstSkirtStyles.Items.Add("Draped", Img)
                            End If
                            If udtStyle.FWaistStyle = 1 And udtStyle.BWaistStyle = 1 Then
                                lstSkirtStyles.Items.Add("Wrap", Img)
                            End If
                    End Select
            End Select

        Catch ex As Exception
            ' The method name is read by reflection here too, so a renamed method still reports
            ' its own name to GeneralError.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


End Module
