Partial Module modHistoricInitialOptions

#Region "Periods 1, 11, 12, 13, 14, 15, 16, 17, 18, 19"

    ''' <summary>
    ''' Fills in the default pattern options for the style named in udtStyleText.UStyle and marks
    ''' the matching buttons and list entries. Each option is written twice, as a numeric code in
    ''' udtStyle and as display text in udtStyleText. Change both together so they keep describing
    ''' the same choice.
    ''' </summary>
    Friend Sub EnableHistoricPMB01OptionsByStyle()

        ' Any exception goes to GeneralError below and is not thrown to the caller. Assignments
        ' made before the failing step stay in effect and the rest of the case is skipped, so a
        ' case can end half applied. The sloper option is enabled before the style check, so it is
        ' enabled for every style, including ones with no case below.
        Try
            'Periods 1, 11, 12, 13, 14, 15, 16, 17, 18, 19
            'enable sloper option
            tbSloper.Enabled = True

            ' Styles are matched by their exact display text. A style name not listed here leaves
            ' every option as it was, so renaming a style in the picker means renaming its case
            ' here too.
            Select Case udtStyleText.UStyle

                Case "12th Early Gown"
                    ' The sleeve list is selected by this text rather than by the code, so the
                    ' text must equal an entry in lstSleeveStyles exactly.
                    udtStyle.SleeveStyle = 1 'Sleeve 1
                    udtStyleText.SleeveStyle = "Sleeve 1"

                    'enable sleeve style button
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

                Case "12th Bliaut Corsage"
                    ' The button arrays are indexed by the option code, so code 16 checks
                    ' BClosureBtns(16). A code with no button at that index throws and ends the
                    ' method through the handler.
                    udtStyle.BClosure = 16 'Back Lacing
                    udtStyleText.BClosure = "Back Lacing"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                Case "14th Sideless Gown 2"
                    ' The button index below is written as a literal 6 rather than taken from
                    ' udtStyle.FNeckline. Changing the neckline code here needs the same change to
                    ' that index.
                    udtStyle.FNeckline = 6 'Square
                    udtStyleText.FNeckline = "Square"

                    'enable front neckline button
                    FNeckBtns(6).Checked = True

                Case "15th Houppelande"
                    ' The collar depends on the front neckline chosen before this runs. Neckline 1
                    ' gets the Flat collar (13), and any other neckline gets No Collar (0).
                    If udtStyle.FNeckline = 1 Then
                        udtStyle.CollarStyle = 13 'Flat
                        udtStyleText.CollarStyle = "Flat"
                    Else
                        udtStyle.CollarStyle = 0 'No Collar
                        udtStyleText.CollarStyle = "No Collar"
                    End If

                    'enable collar style button

                    udtStyle.SleeveSeam = 6 'Flared
                    udtStyleText.SleeveSeam = "Flared"

                    'enable sleeve seam button

                Case "15th Gown"
                    ' Code 0 is a real choice here and checks button 0 of UClosureBtns.
                    udtStyle.UClosure = 0 'No Closure
                    udtStyleText.UClosure = "No Closure"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    udtStyle.BClosure = 1 'Back Zipper
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.SleeveStyle = 6 'Gown
                    udtStyleText.SleeveStyle = "Gown"

                    'enable sleeve style button

                    udtStyle.CollarStyle = 1 'Gown
                    udtStyleText.CollarStyle = "Gown"

                    'enable collar style button

                    udtStyle.SleeveSeam = 1 'Tapered
                    udtStyleText.SleeveSeam = "Tapered"

                    'enable sleeve seam button

                    udtStyle.SleeveHemShape = 1 'Straight
                    udtStyleText.SleeveHemShape = "Straight"

                    'enable sleeve style button

                Case "15th Kirtle"
                    udtStyle.UClosure = 0 'No Closure
                    udtStyleText.UClosure = "No Closure"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    udtStyle.BClosure = 1 'Back Zipper
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.SleeveStyle = 2 'Set In
                    udtStyleText.SleeveStyle = "Set In"

                    'enable sleeve style button

                    udtStyle.SleeveSeam = 1 'Tapered
                    udtStyleText.SleeveSeam = "Tapered"

                ' Front and back necklines are both set to Square (6), but only the front neckline
                ' button is checked.
                Case "15th Late Gown"
                    '9/16 Front Closure Button, No Closure
                    udtStyle.UClosure = 0 'No Closure
                    udtStyleText.UClosure = "No Closure"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    '9/16 Back Closure Button, Back Zipper
                    udtStyle.BClosure = 1 'Back Zipper
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    '9/16 Front Neckline Button, Square
                    udtStyle.FNeckline = 6 'Square
                    udtStyleText.FNeckline = "Square"

                    'enable front neckline button
                    FNeckBtns(6).Checked = True

                    udtStyle.BNeckline = 6 'Square
                    udtStyleText.BNeckline = "Square"

                    udtStyle.NeckFinish = 1 'Neck Facing
                    udtStyleText.NeckFinish = "Neck Facing"

                    'enable neck facing button
                    NeckFinishBtns(udtStyle.NeckFinish).Checked = True

                    '9/16 Sleeve Seam Button, Flared
                    udtStyle.SleeveSeam = 6 'Flared
                    udtStyleText.SleeveSeam = "Flared"

                Case "Surcote 1"
                    '9/13 Front Closure Button, Front Opening
                    udtStyle.UClosure = 15 'Front Opening
                    udtStyleText.UClosure = "Front Opening"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                Case "Surcote 2"
                    '9/16 Front Closure Button, Front Buttons
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Front Buttons"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    '9/16 Closure Finish Button, Neck Facing
                    udtStyle.NeckFinish = 1
                    udtStyleText.NeckFinish = "Neck Facing"

                    'enable neck facing button
                    NeckFinishBtns(udtStyle.NeckFinish).Checked = True

            End Select

        Catch ex As Exception

            ' Passes this method's own name so the error report shows where the failure happened.
            Dim ErrorString As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)

        End Try

    End Sub

#End Region

#Region "Periods 2, 3, 4, 5, 6, 7, 8, 9, 10"

    ''' <summary>
    ''' Follows the same pattern as EnableHistoricPMB01OptionsByStyle but does not enable the sloper
    ''' option. After the style cases, the collar list is always set from udtStyleText.CollarStyle,
    ''' for unlisted styles too. It therefore shows whatever collar text was current when no case
    ''' sets one.
    ''' </summary>
    Friend Sub EnableHistoricPMB02OptionsByStyle()

        Try
            ' Matching is by exact display text, as in the other method. A style with no case
            ' falls through to the collar list selection below without other changes.
            Select Case udtStyleText.UStyle

                Case "16th Empire Gown"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.SleeveStyle = 1
                    udtStyleText.SleeveStyle = "Sleeve 1"

                    'enable sleeve style button
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

                Case "16th Mid Gown"
                    udtStyle.BClosure = 16
                    udtStyleText.BClosure = "Back Lacing"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                Case "16th Late Gown"
                    udtStyle.SleeveStyle = 2
                    udtStyleText.SleeveStyle = "Set In"

                    udtStyle.BClosure = 16
                    udtStyleText.BClosure = "Back Lacing"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                Case "17th Early Gown 1"
                    udtStyle.BClosure = 16
                    udtStyleText.BClosure = "Back Lacing"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                Case "17th Early Gown 2"
                    udtStyle.SleeveCuff = 11
                    udtStyleText.SleeveCuff = "Stand Out"

                    'enable sleeve cuff style button
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                    udtStyle.LClosure = 5
                    udtStyleText.LClosure = "Side Zipper"

                Case "17th Mid Gown"
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "Cut on Fold"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.SleeveCuff = 3
                    udtStyleText.SleeveCuff = "Band"

                    'enable sleeve cuff style button
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                ' For this style only the cuff list is updated on screen. The seam, hem shape,
                ' sleeve style and lower closure are stored in udtStyle and udtStyleText without
                ' touching their controls here.
                Case "17th Mantua" 'Special Event
                    udtStyle.SleeveSeam = 2 'Straight
                    udtStyleText.SleeveSeam = "Straight"

                    'enable sleeve seam shape button 4/8/08
                    udtStyle.SleeveHemShape = 3 'Gathered
                    udtStyleText.SleeveHemShape = "Gathered"

                    'enable sleeve hem shape button 4/8/08
                    udtStyle.SleeveStyle = 8 'Puff
                    udtStyleText.SleeveStyle = "Puff"

                    'enable sleeve style button 4/8/08
                    udtStyle.SleeveCuff = 3 'Band
                    udtStyleText.SleeveCuff = "Band"

                    'enable sleeve cuff style button 4/8/08
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                    udtStyle.LClosure = 4 'Back Zipper
                    udtStyleText.LClosure = "Back Zipper"

                Case "18th Early Gown" 'Special Event
                    udtStyle.SleeveStyle = 8 'Puff
                    udtStyleText.SleeveStyle = "Puff"

                    'enable sleeve style shape button 4/2/08
                    udtStyle.SleeveSeam = 2 'Straight
                    udtStyleText.SleeveSeam = "Straight"

                    'enable sleeve seam shape button 4/8/08
                    udtStyle.SleeveHemShape = 3 'Gathered
                    udtStyleText.SleeveHemShape = "Gathered"

                    'enable sleeve hem shape button 4/8/08
                    udtStyle.SleeveCuff = 3 'Band
                    udtStyleText.SleeveCuff = "Band"

                    'enable sleeve cuff style button 4/8/08
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                Case "18th Late Gown" 'Special Event
                    udtStyle.SleeveCuff = 3 'Band
                    udtStyleText.SleeveCuff = "Band"

                    'enable sleeve cuff style button 4/2/08
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                    ' The text is assigned before the code here. The order has no effect because
                    ' nothing reads either value between the two assignments.
                    udtStyleText.SleeveStyle = "Set In"
                    udtStyle.SleeveStyle = 2

                    udtStyle.SleeveSeam = 1 'Tapered
                    udtStyleText.SleeveSeam = "Tapered"

                    udtStyle.LClosure = 4 'Back Zipper
                    udtStyleText.LClosure = "Back Zipper"

                ' Both closures are stored as 0, but no closure button is checked in this case.
                Case "18th Chemise Reine" 'Special Event
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"

                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"

                    'enable total body button 4/8/08

                Case "19th Early Gown"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.SleeveStyle = 1 'Gathered
                    udtStyleText.SleeveStyle = "Gathered"

                    'enable sleeve style button
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

                    udtStyle.SleeveSeam = 2 'Straight
                    udtStyleText.SleeveSeam = "Straight"

                    udtStyle.SleeveHemShape = 3 'Gathered
                    udtStyleText.SleeveHemShape = "Gathered"

                    udtStyle.SleeveCuff = 21 'Binding
                    udtStyleText.SleeveCuff = "Binding"

                    'enable sleeve cuff button
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                Case "19th Mid Gown 1"
                    udtStyle.FDarts = 3 'Waist
                    udtStyleText.FDarts = "Waist" ' 4/8/08

                    udtStyle.BDarts = 6 'Armscye Princess
                    udtStyleText.BDarts = "Armscye Princess" ' 4/8/08

                    udtStyle.BClosure = 1 'Back Zipper
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.LClosure = 4 'Back Zipper
                    udtStyleText.LClosure = "Back Zipper" ' 4/8/08

                    udtStyle.CollarStyle = 1
                    udtStyleText.CollarStyle = "Scalloped" ' 4/8/08

                    udtStyle.SleeveSeam = 3 'Curved
                    udtStyleText.SleeveSeam = "Curved"

                    udtStyle.SleeveCuff = 16 'Ruffle
                    udtStyleText.SleeveCuff = "Ruffle"

                    'enable sleeve cuff button
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

                Case "19th Mid Gown 2"
                    udtStyle.BClosure = 1 'Back Zipper
                    udtStyleText.BClosure = "Back Zipper"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.CollarStyle = 1 'Peter Pan
                    udtStyleText.CollarStyle = "Peter Pan" ' 4/8/08

                    udtStyle.SleeveStyle = 2 'Set In
                    udtStyleText.SleeveStyle = "Set In"

                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"

                    udtStyle.SleeveHemShape = 1
                    udtStyleText.SleeveHemShape = "Straight"

                Case "19th Late Gown"
                    udtStyle.UClosure = 1 'Front Button
                    udtStyleText.UClosure = "Front Button"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    udtStyle.LClosure = 4 'Back Zipper
                    udtStyleText.LClosure = "Back Zipper" ' 4/8/08

                    udtStyle.CollarStyle = 1 'Stand
                    udtStyleText.CollarStyle = "Stand" ' 4/8/08

                    udtStyle.SleeveStyle = 46 'Two Piece
                    udtStyleText.SleeveStyle = "Two Piece"

                    udtStyle.SleeveSeam = 3 'Curved
                    udtStyleText.SleeveSeam = "Curved"

                    udtStyle.SleeveHemShape = 1 'Straight
                    udtStyleText.SleeveHemShape = "Straight"

                    udtStyle.NeckFinish = 1
                    udtStyleText.NeckFinish = "Neck Facing"

                ' This style always sets both a front closure (Front Opening, 15) and a back
                ' closure (0), and checks the button for each.
                Case "Cloak"
                    'back or front closure always in this new style
                    udtStyle.UClosure = 15 'Front Opening
                    udtStyleText.UClosure = "Front Opening"

                    'enable front closure button
                    UClosureBtns(udtStyle.UClosure).Checked = True

                    udtStyle.BClosure = 0 'No Closure
                    udtStyleText.BClosure = "No Closure"

                    'enable back closure button
                    BClosureBtns(udtStyle.BClosure).Checked = True

                    udtStyle.NeckFinish = 3 'Binding
                    udtStyleText.NeckFinish = "Binding"

                ' The sleeve style is stored but no sleeve list entry is selected. The collar list
                ' picks up "Stand" from the shared selection after the style cases.
                Case "Surcote 3"
                    'disable sleeve style button 3/26/08

                    udtStyle.CollarStyle = 5 'Stand
                    udtStyleText.CollarStyle = "Stand"

                    'enable collar style button

                    udtStyle.SleeveStyle = 5 'Surcote
                    udtStyleText.SleeveStyle = "Surcote"

                    udtStyle.SleeveSeam = 1 'Tapered
                    udtStyleText.SleeveSeam = "Tapered"

                    udtStyle.SleeveHemShape = 2 'Curved
                    udtStyleText.SleeveHemShape = "Curved"

                Case "Surcote 4"
                    'disable sleeve style button 3/26/08
                    udtStyle.CollarStyle = 5 'Stand
                    udtStyleText.CollarStyle = "Stand"

                    'enable collar style button
                    udtStyle.SleeveStyle = 5 'Surcote
                    udtStyleText.SleeveStyle = "Surcote"

                    udtStyle.SleeveSeam = 3 'Curved
                    udtStyleText.SleeveSeam = "Curved"

                    udtStyle.SleeveHemShape = 1 'Straight
                    udtStyleText.SleeveHemShape = "Straight"

            End Select

            'Periods 2, 3, 4, 5, 6, 7, 8, 9, 10
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

        Catch ex As Exception

            ' Passes this method's own name so the error report shows where the failure happened.
            Dim ErrorString As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)

        End Try

    End Sub

#End Region

End Module
