' modDartsNavigation routines of modDartsNavigation.vb that 004 also compile (linked).
Imports System.Reflection
Imports BriroRia.modGlobalControls
Imports BriroRia.modStructures

Partial Module modDartsNavigation

    ''' <summary>
    ''' Any style on this list disables the front torso darts, and every other style enables them. A
    ''' style name must match an entry exactly to be caught.
    ''' </summary>
    Friend Sub EnableFrontTorsoDartsByStyle()

        Select Case udtStyleText.UStyle
            Case "Bib Top", "Peasant", "Ballerina", "Crop Top", "Cropped",
                "Bandeau", "Skirted Leotard", "Bodysuit", "Leotard",
                "Tank", "Sweatshirt", "Ribbing Inset",
                "Pinafore", "Puzzle", "Deco", "Box", "Capelet",
                "Classic Vest", "Formal Vest", "Layered Cape",
                "Pleated Shrug", "Petal Capelet", "Cloak", "Oversized"
                EnableFrontTorsoDarts(False)
            Case Else
                EnableFrontTorsoDarts(True)
        End Select


    End Sub

    ''' <summary>
    ''' Uses the same style list as the front routine, so the two must be edited together to keep
    ''' front and back in step.
    ''' </summary>
    Friend Sub EnableBackTorsoDartsByStyle()

        Select Case udtStyleText.UStyle
            Case "Bib Top", "Peasant", "Ballerina", "Crop Top", "Cropped",
                "Bandeau", "Skirted Leotard", "Bodysuit", "Leotard",
                "Tank", "Sweatshirt", "Ribbing Inset",
                "Pinafore", "Puzzle", "Deco", "Box", "Capelet",
                "Classic Vest", "Formal Vest", "Layered Cape",
                "Pleated Shrug", "Petal Capelet", "Cloak", "Oversized"

                EnableBackTorsoDarts(False)
            Case Else
                EnableBackTorsoDarts(True)
        End Select


    End Sub

End Module
