' modEnableByStyle routines of modEnableByStyle.vb that 013 also compile (linked).

Partial Module modEnableByStyle

    ''' <summary>
    ''' Re-enables all three train styles and disables train hem and waist buttons 1 to 3. The upper
    ''' style, lower style and lower waist can each then turn off the extended train (1). When that
    ''' train is selected and gets turned off, the selection falls back to No Train (0).
    ''' </summary>
    Friend Sub EnableTrainsByStyle()
        Try

            ' Every check below only disables buttons, so all three styles start out enabled.
            TrainStyleBtns(0).Enabled = True
            TrainStyleBtns(1).Enabled = True
            TrainStyleBtns(2).Enabled = True
            TrainHemBtns(1).Enabled = False
            TrainHemBtns(2).Enabled = False
            TrainHemBtns(3).Enabled = False
            TrainWaistBtns(1).Enabled = False
            TrainWaistBtns(2).Enabled = False
            TrainWaistBtns(3).Enabled = False
            Select Case udtStyleText.UStyle
                Case "Sweatshirt", "Yoga Top", "Wrap Dress", "Peplum", "One Shoulder", "Criss Cross",
                    "Side Placket", "Ballerina", "Shoulder Cut Out", "Shoulder Drape", "Scarf Hem"
                    TrainStyleBtns(1).Enabled = False
                    ' This keeps the stored style, its text and the checked button in step with a
                    ' train button that has just been disabled.
                    If udtStyle.TrainStyle = 1 Then udtStyle.TrainStyle = 0 : udtStyleText.TrainStyle = "No Train" : TrainStyleBtns(0).Checked = True
            End Select
            Select Case udtStyleText.LStyle
                Case "Shirred", "Stretch Yoke", "Sarong", "Slash Waist"
                    ' These lower styles turn off the train styles as a group, without resetting
                    ' TrainStyle.
                    AllFormSettings.EnableTrainStyles(False)
                Case "Pegged", "Circle",
            "Handkerchief", "Contoured", "Cabana", "Ruched", "Asymmetrical", "Inset Hem", "Puzzle",
            "Side Panel", "Tiered", "Wrap", "Flounced", "Chevron", "Eight Panel", "Yoked", "Scarf Hem"
                    TrainStyleBtns(1).Enabled = False
                    If udtStyle.TrainStyle = 1 Then udtStyle.TrainStyle = 0 : udtStyleText.TrainStyle = "No Train" : TrainStyleBtns(0).Checked = True
            End Select
            Select Case udtStyle.LWaist
                Case 5
                    TrainStyleBtns(1).Enabled = False
                    If udtStyle.TrainStyle = 1 Then udtStyle.TrainStyle = 0 : udtStyleText.TrainStyle = "No Train" : TrainStyleBtns(0).Checked = True
            End Select
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Errors are reported through GeneralError with the method name and are not rethrown.
            GeneralError(sProcName, ex)
        End Try
    End Sub 'EnableTrainsByStyle

End Module
