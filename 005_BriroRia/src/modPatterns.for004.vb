' modPatterns routines of modPatterns.vb that 004 also compile (linked).
' A front routine that drafts its own back (in each part that compiles this file) is called alone.
' 005's DressShirtFront (004 links it) drafts its back; 013's (VELROVEX) drafts none.
' With the overlay on (udtGlobal.ShowSloper, the toolbar's Show Overlay) each adds its sloper as 004's
' dispatchers do: the bodice sloper at its arm drop (GetSloperArmDrop), and the pants sloper under a jumpsuit's legs.

Partial Module modPatterns

    Private Sub BeginPattern()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
    End Sub

    Private Sub EndPattern()
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

    Friend Sub DrawBlouse()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Shoulder Princess", "Princess"
                Call BlouseShoulderPrincessFront()
                Call BlouseShoulderPrincessBack()
            Case "Armscye Princess"
                Call BlouseArmscyePrincessFront()
                Call BlouseArmscyePrincessBack()
            Case "Casual Shirt"
                Call CasualShirtFront()
            Case "Dress Shirt"
                Call DressShirtFront()
#If VELROVEX Then
                Call DressShirtBack()
#End If
            Case "Oversized Shirt", "Sweatshirt"
                Call OversizedShirtFront()
            Case "Caftan"
                Call CaftanFront()
            Case "Tie Top"
                Call TieTopSheathFront()
            Case "Yoga Shirt"
                Call YogaShirtFront()
                Call YogaShirtBack()
            Case "Inset Top"
                Call InsetTopFront()
                Call InsetTopBack()
            Case "Raglan"
                Call SheathRaglanFront()
            Case "Kimono"
                Call SheathKimonoFront()
                Call SheathKimonoBack()
            Case "Dolman"
                Call SheathDolmanFront()
                Call SheathDolmanBack()
            Case "Peasant"
                Call SheathPeasantFront()
            Case "Halter"
                Call HalterSheathFront()
                If Not HALTER_FRONT_DRAFTS_BACK Then Call HalterSheathBack()
            Case "Classic Vest"
                Call ClassicVestFront()
            Case "Bolero Vest"
                Call BoleroVestFront()
            Case "Pinafore Vest", "Pinafore"
                Call PinaforeFront()
            Case Else
                Call BlouseFront()
                Call BlouseBack()
        End Select
        If udtGlobal.ShowSloper = True Then Call GetSloperArmDrop()
        EndPattern()
    End Sub

    Friend Sub DrawDressBodice()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Shoulder Princess", "Princess"
                Call DressShoulderPrincessFront()
                Call DressShoulderPrincessBack()
            Case "Armscye Princess"
                Call DressArmscyePrincessFront()
                Call DressArmscyePrincessBack()
            Case "Raglan"
                Call DressRaglanFront()
            Case "Kimono"
                Call DressKimonoFront()
                Call DressKimonoBack()
            Case "Dolman"
                Call DressDolmanFront()
                Call DressDolmanBack()
            Case "Halter"
                Call DressHalterFront()
                If Not HALTER_FRONT_DRAFTS_BACK Then Call DressHalterBack()
            Case "Sundress"
                Call DressSundressFront()
            Case "Ballerina"
                Call DressBallerinaFront()
            Case "Cowl"
                Call DressCowlFront()
                Call DressBack()
            Case "Bib Top", "Jumper"
                Call DressBibTopFront()
            Case "Tie Top"
                Call DressTieTopFront()
            Case "Deco"
                Call DressDecoFront()
                Call DressBack()
            Case Else
                Call DressFront()
                Call DressBack()
        End Select
        If udtGlobal.ShowSloper = True Then Call GetSloperArmDrop()
        EndPattern()
    End Sub

    Friend Sub DrawJacket()
        BeginPattern()
        Select Case udtStyleText.UStyle
            Case "Jeans Jacket"
                Call JeansJacketFront()
            Case "Shrug"
                Call ShrugFront()
            Case "Bolero"
                ' BoleroJacketFront draws the back too, from the front side seam length
                Call BoleroJacketFront()
            Case "Hooded Jacket", "Hoodie"
                Call HoodedJacketFront()
            Case "Hooded Coverup"
                Call HoodedCoverupFront()
            Case "Poncho"
                Call PonchoFront()
            Case "Cape"
                Call Cape()
            Case "Capelet"
                Call Capelet()
            Case "Classic Vest"
                Call ClassicVestFront()
            Case "Vest"
                ' 013's ClassicVestFront drafts the back for "Classic Vest" only.
                Call ClassicVestFront()
                Call ClassicVestBack()
            Case "Bolero Vest"
                Call BoleroVestFront()
            Case "Formal Vest"
                Call FormalVest()
                Call FormalVestBack()
            Case Else
                Call BlouseFront()
                Call BlouseBack()
        End Select
        If udtGlobal.ShowSloper = True Then Call GetSloperArmDrop()
        EndPattern()
    End Sub

    Friend Sub DrawJumpsuit()
        BeginPattern()
        Select Case udtStyleText.UStyle
            ' The overalls draft their slacks themselves.
            Case "Overalls"
                Call OverallsFront()
            ' The coverall top stops at the hip and the coverall slacks (drafted with no waist) join it; 013 takes its own
            ' coverall top and bib top.
            Case "Coveralls"
#If VELROVEX Then
                Call CoverallFront()
#Else
                Call OversizedCoverallFront()
#End If
                Call CoverallSlacks()
                Call CoverallSlacksBack()
            Case "Bib Top"
#If VELROVEX Then
                Call BibTopFront()
#Else
                Call SheathBibTopFront()
#End If
            Case "Leotard"
                Call LeotardFront()
                Call LeotardBack()
            Case "Bodysuit"
                Call BodysuitFront()
                Call BodysuitBack()
            Case Else
                Call BlouseFront()
                Call BlouseBack()
        End Select
        ' The other tops (the children's bib top too, which stops at the hip) are joined to the pants below them, as 010's
        ' jumpsuit draft joins its tops.
        Select Case udtStyleText.UStyle
            Case "Overalls", "Coveralls", "Leotard", "Bodysuit"
#If VELROVEX Then
            Case "Bib Top"
#End If
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Culottes"
                        Call JumpsuitCulottesFront()
                        Call JumpsuitCulottesBack()
                    Case "Gathered"
                        Call JumpsuitGatheredPantFront()
                        Call JumpsuitGatheredPantBack()
                    Case "Princess"
                        Call JumpsuitPrincessSeamPantFront()
                        Call JumpsuitPrincessSeamPantBack()
                    Case Else
                        Call JumpsuitSlacks()
                        Call JumpsuitSlacksBack()
                End Select
        End Select
        If udtGlobal.ShowSloper = True Then
            Call GetSloperArmDrop()
            Call PantsSloperFront()
        End If
        EndPattern()
    End Sub

End Module
