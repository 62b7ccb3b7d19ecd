' Pieces DrawPants, DrawActivewear and DrawSleeve (modPatterns) call that no part
' holds, drafted from the routines beside them.
Module modBLBPatterns

    ''' <summary>Booty shorts: the classic slack front drafted at the shorts length (udtDefault.PantShortsLen).</summary>
    Friend Sub BootyShortsFront()
        Dim dLength As Double = udtSetting.PantsFinLength
        udtSetting.PantsFinLength = udtDefault.PantShortsLen
        Call SlacksFront()
        udtSetting.PantsFinLength = dLength
    End Sub

    ''' <summary>Booty shorts: the classic slack back drafted at the shorts length.</summary>
    Friend Sub BootyShortsBack()
        Dim dLength As Double = udtSetting.PantsFinLength
        udtSetting.PantsFinLength = udtDefault.PantShortsLen
        Call SlacksBack()
        udtSetting.PantsFinLength = dLength
    End Sub

    ''' <summary>
    ''' Leggings: the one-piece leg with no side seam and elastic waist (front and back in one). That draft
    ''' hems only the Tapered (2) and Straight (4) legs, the No Sideseam style's (EnablePantLegsByStyle);
    ''' the Leggings keep the Slim Cut their buttons show and are hemmed as Tapered.
    ''' </summary>
    Friend Sub NoSideseamTightsFront()
        Dim iLegStyle As Integer = udtStyle.PantLegStyle
        If iLegStyle <> 4 Then udtStyle.PantLegStyle = 2
        Call NoSideseamElasticSlacksFront()
        udtStyle.PantLegStyle = iLegStyle
    End Sub
End Module

' The front/back sketches of the two bodywear screens 005's sketches do not cover, placed as 005's
' modChildrenDrawings places the swimwear and toddler sketches (symbols "Foundation<style>",
' "Activewear<style>" and their "Back" views).
Partial Module modChildrenDrawings
    Friend Sub GetFoundationDrawing()
        DrawStyleSketch("Foundation")
    End Sub

    Friend Sub GetActivewearDrawing()
        DrawStyleSketch("Activewear")
    End Sub
End Module
