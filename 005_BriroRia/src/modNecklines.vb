''' <summary>
''' Computes neckline and neck-shoulder points, stores front and back extensions in module fields,
''' then draws the front neckline (unless the style has none), center front, back neckline and
''' center back.
''' </summary>
Module modNecklines
    Private FExtension, BExtension As Double

    ''' <summary>
    ''' Draw raglan front neckline, back neckline, CF and CB lines
    ''' </summary>
    Friend Sub RaglanNecklines(ByVal FinLength As Double, ByVal BackFinLength As Double,
                               ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        CalcNeckline()
        CalcNeckShoulderPoints()
        ' The two fields filled here are only used by the center front and center back calls
        ' below.
        GetExtensions(FExtension, BExtension)

        If udtStyle.FNeckline <> 29 Then '29 = neckline is None
            DrawRaglanFrontNeckline(FinLength, iLayerNum, LayerColor)
        End If

        ' The center front length is FinLength less the CF extension setting.
        DrawCenterFront(FinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)

        DrawRaglanBackNeckline()

        ' Center back uses layer 104 and colUBack, not the caller's layer and color.
        DrawCenterBack(BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104,
                            colUBack)

    End Sub



End Module
