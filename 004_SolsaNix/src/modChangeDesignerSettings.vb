''' <summary>
''' Resets fields of the shared udtSetting record to suit the current style, reading style codes
''' from udtStyle, the style name from udtStyleText.UStyle, fallback values from udtDefault and, in
''' places, measurements or neck lengths held elsewhere. Each routine is a parameterless or
''' single-argument Sub that returns nothing and works only by overwriting udtSetting fields, so
''' callers see the result through that shared record. Most routines catch any exception and pass it
''' to GeneralError with their own method name, so a failure leaves the setting unchanged and lets
''' the caller carry on. Routines that read HipDepth, RaiseWaist or the neck lengths rely on those
''' values being set first.
''' </summary>
Module modChangeDesignerSettings
    Friend Sub ChangeDesignerFrontNeckDepth()
        Try
            ' Neckline codes 6 and 16 keep whatever depth is already set; only codes not listed
            ' here fall through to the style-name check.
            Select Case udtStyle.FNeckline
                Case 25, 26
                    udtSetting.FNeckDepth = 1
                Case 1, 15, 30, 32, 46
                    udtSetting.FNeckDepth = udtDefault.FNeckDepth
                Case 18
                    'Syncholy
                    udtSetting.FNeckDepth = 0
                Case 100, 17
                    ' Depth follows the Cf measurement less 2, so a Cf of 9 gives a depth of 7.
                    udtSetting.FNeckDepth = udtMeas.Cf - 2
                Case 6, 16
                    'Nothing
                Case Else
                    Select Case udtStyleText.UStyle
                        Case "17th Corset 2"
                            udtSetting.FNeckDepth = 4
                        Case "Sundress"
                            udtSetting.FNeckDepth = 0
                        Case Else
                            udtSetting.FNeckDepth = 5
                    End Select
            End Select
        Catch ex As Exception
            ' The method name tags the error report so GeneralError can show where it happened.
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub

    Friend Sub ChangeDesignerBackNeckDepth()
        Try
            ' Code 4 leaves the back depth as it is, and any unlisted code gets 5.
            Select Case udtStyle.BNeckline
                Case 1, 7, 8, 42
                    udtSetting.BNeckDepth = udtDefault.BNeckDepth
                Case 16
                    'Syncholy
                    udtSetting.BNeckDepth = 3
                Case 4
                    'Square
                Case Else
                    udtSetting.BNeckDepth = 5
            End Select
        Catch ex As Exception
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub

    Friend Sub ChangeDesignerCollarBand()
        Dim iNeck As Integer = 0
        Select Case udtStyle.CollarStyle
            Case 16, 17, 39
                ' CInt rounds halves to even, so neck lengths of 7.2 and 7.3 plus 1 give 15.5,
                ' which becomes 16.
                iNeck = CInt(gdBNeckLength + gdFNeckLength + 1)
                ' With iNeck at 16, every width is either below 16 or above 12, so the width
                ' always becomes 10.
                If udtSetting.CollarBandWidth < iNeck Or udtSetting.CollarBandWidth > 12 Then
                    udtSetting.CollarBandWidth = 10
                End If
                ' Only a height below 10 is raised; larger heights are kept.
                If udtSetting.CollarBandHeight < 10 Then udtSetting.CollarBandHeight = 14
            Case Else
                ' For other collar styles, these act as caps: a width above 2 drops to 1 and a
                ' height above 1 drops to 0.5, and smaller values stay.
                If udtSetting.CollarBandWidth > 2 Then udtSetting.CollarBandWidth = 1
                If udtSetting.CollarBandHeight > 1 Then udtSetting.CollarBandHeight = 0.5
        End Select
    End Sub

    Friend Sub ChangeDesignerCollarWidth()
        Try
            ' Front neckline 15 forces a width of 1 whatever the collar style.
            Select Case udtStyle.FNeckline
                Case 15
                    udtSetting.CollarWidth = 1
                Case Else
                    Select Case udtStyle.CollarStyle
                        Case 19, 20
                            ' For collar styles 19 and 20, widths from 4 to 12 inclusive are kept,
                            ' and anything outside that range resets to 6.
                            If udtSetting.CollarWidth < 4 Or udtSetting.CollarWidth > 12 Then udtSetting.CollarWidth = 6
                        Case Else
                            If udtSetting.CollarWidth > 5 Then udtSetting.CollarWidth = 2
                    End Select
            End Select
        Catch ex As Exception
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub

    Friend Sub ChangeDesignerFinishedLength(iLength As Integer)
        Try
            ' Option 1 fills only an unset (zero) length from hip depth, so a length the user
            ' already chose survives. Option 2 clears it, and any other value changes nothing.
            Select Case iLength
                Case 1 'New Style
                    If udtSetting.FinLength = 0 Then
                        udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    End If
                Case 2
                    udtSetting.FinLength = 0
            End Select
        Catch ex As Exception
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub

    Friend Sub ChangeDesignerBlouseLength()
        Try
            ' The length is always overwritten here, unlike ChangeDesignerFinishedLength, which
            ' keeps a non-zero value.
            Select Case udtStyleText.UStyle
                Case "Yoga Top"
                    udtSetting.FinLength = 0
                Case "Sports Top"
                    udtSetting.FinLength = CInt(udtSetting.RaiseWaist)
                Case Else
                    udtSetting.FinLength = CInt(udtSetting.HipDepth)
            End Select
        Catch ex As Exception
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub

    Friend Sub ChangeDesignerSleeveSettings()
        Try
            ' Options 1 to 4 copy the matching hem and length pair from the defaults together; any
            ' other option leaves both as they are.
            Select Case udtStyle.SleeveLenOption
                Case 1
                    udtSetting.SleeveHemCir = udtDefault.SleeveShortHem
                    udtSetting.SleeveLength = udtDefault.SleeveShortLen
                Case 2
                    udtSetting.SleeveHemCir = udtDefault.SleeveElbowHem
                    udtSetting.SleeveLength = udtDefault.SleeveElbowLen
                Case 3
                    udtSetting.SleeveHemCir = udtDefault.SleeveThreeQtrHem
                    udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen
                Case 4
                    udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
            End Select
        Catch ex As Exception
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub

    Friend Sub ChangeDesignerKickPleatHeight()
        Try
            Select Case udtStyleText.UStyle
                Case "Peplum"
                    udtSetting.KickPleatHeight = 2
                Case Else
                    udtSetting.KickPleatHeight = 7
            End Select
        Catch ex As Exception
            Dim myErr As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(myErr, ex)
        End Try
    End Sub
End Module
