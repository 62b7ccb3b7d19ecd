' AllFormSettings routines of AllFormSettings.vb that 007 also compile (linked).

Partial Module AllFormSettings

    ''' <summary>
    ''' Turns the five back-closure buttons on or off together. On disabling, unless a style is
    ''' loading, ResetBackClosureOption also runs so the stored closure choice is reset. Errors go
    ''' to GeneralError under this method's name.
    ''' </summary>
    Friend Sub EnableBackClosures(ByVal bEnabled As Boolean)
        Try
            BClosureBtns(LeftClosures.RelaxedFit).Enabled = bEnabled
            BClosureBtns(LeftClosures.RightLap).Enabled = bEnabled
            BClosureBtns(LeftClosures.LeftLap).Enabled = bEnabled
            BClosureBtns(LeftClosures.RawEdge).Enabled = bEnabled
            BClosureBtns(LeftClosures.Pullover).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then ResetBackClosureOption()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Availability is decided in two passes. The style name sets bEnable first, and then any
    ''' listed front neckline forces it False whatever the style gave. For example, a style outside
    ''' the list with a Henley neckline ends up disabled.
    ''' </summary>
    Friend Sub EnableShoulderPlacket()
        'Purpose:  To enable shoulder placket for startup styles

        Dim bEnable As Boolean
        Select Case udtStyleText.UStyle
            Case "Raglan", "Warm Up Jacket", "Pinafore Vest", "Bolero Vest", "Classic Vest", "Sundress", "Halter", "Peasant", "Tie Top", "Victorian", "Kimono", "Dress Shirt", "Bib Top", "Strapless", "Off Shoulder", "Strapped", "Shrug", "Pleated Shrug", "Cape", "Capelet", "Swing Cape", "Layered Cape", "Deco Cape", "Petal Capelet", "Cloak", "Hoodie", "Hooded Wrap", "Crossover Wrap", "Deco", "Puzzle", "Ballerina", "Formal Vest"
                bEnable = False
            Case Else
                bEnable = True
        End Select

        Select Case udtStyle.FNeckline
            Case FrontNecklineStyles.WindsorNeckline_Raised, FrontNecklineStyles.Henley, FrontNecklineStyles.WindsorNeckline, FrontNecklineStyles.ChinookNeckline, FrontNecklineStyles.RounceauNeckline, FrontNecklineStyles.EurekaNeckline, FrontNecklineStyles.ChevronNeckline, FrontNecklineStyles.GranbyNeckline_Raised, FrontNecklineStyles.GranbyNeckline, FrontNecklineStyles.CobaltNeckline
                bEnable = False
        End Select

        chkShoulderPlacket.Enabled = bEnable
        ' While a style loads, the saved checkbox state and udtStyle.ShoulderPlacket are kept even
        ' though the box is greyed out.
        If bEnable = False And gbLoadStyle = False Then
            chkShoulderPlacket.Checked = False
            udtStyle.ShoulderPlacket = False
        End If

    End Sub

End Module
