' Applies per-style rules to the pattern settings form. Each routine reads the selected style name
' (udtStyleText.UStyle or LStyle, and in some routines the global garment type), then enables or
' disables the related input controls. Where a control is locked, the routine writes the matching
' value into both the combo text and the udtSetting or udtStyle field, so what is shown and what
' is stored agree. The routines share this global state with the rest of the form, and gbLoadStyle
' separates a fresh style choice, where defaults are pushed in, from restoring a saved style,
' where many of those defaults are held back. Style names are matched as exact strings, so a name
' missing from every case changes nothing, and its controls stay as earlier calls left them.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Module modEnableByStyle
#Region "Arm Shape"


    ''' <summary>
    ''' Sets the armhole type and the arm-shape controls for the current upper style. A group call
    ''' to AllFormSettings.EnableArmShape sets the baseline first, and individual combos are then
    ''' switched off after it, so the per-control lines override the group call. Shoulder values
    ''' written to the combos are shown as the setting times udtGlobal.dUnits, rounded to
    ''' udtGlobal.RoundUnits decimals: with a dUnits of 2 and a RoundUnits of 1, a ShoulderLength of
    ''' -0.75 displays as -1.5.
    ''' </summary>
    Friend Sub EnableArmShapeByStyle()

        ' Any exception is logged without a dialog, and the changes already made stay in place; in
        ' that case gbResetShoulderLength is not cleared either.
        Try

            ' Every fresh selection restarts the armhole drop from the default before the style
            ' rules run; a saved style being loaded keeps its own drop.
            If gbLoadStyle = False Then udtSetting.ArmDropSetting = udtDefault.ArmDrop

            ' A style not named in any case changes nothing here, so it gets only the armhole-drop
            ' reset above.
            Select Case udtStyleText.UStyle

                Case "Classic", "Peplum", "Weskit", "Scarf Wrap", "Deco", "Ribbing Inset", "Tail Coat", "Ballerina", "Crop Top", "Cropped", "Box"

                    AllFormSettings.EnableArmShape(True)

                    ' Only a fresh selection resets the armhole type and the shoulder length; a
                    ' loaded style keeps its saved values but still gets the enabled controls.
                    If gbLoadStyle = False Then

                        udtStyle.ArmholeType = eArmholeType.Standard
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End If

                Case "Sweatshirt"

                    ' ArmholeType is forced to SetIn even on load, but the shoulder and drop
                    ' values below are seeded only for a fresh selection.
                    udtStyle.ArmholeType = eArmholeType.SetIn
                    AllFormSettings.EnableArmShape(False)

                    If gbLoadStyle = False Then

                        'Make sure Shoulder Length has a value
                        If udtSetting.ShoulderLength <= 0 Then
                            udtSetting.ShoulderLength = 1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If

                        'Make sure Armhole Drop has a value 
                        udtSetting.ArmDropSetting = 1
                        ' Shows the drop of 1 forced just above. It replaces the default drop
                        ' applied at the top of the routine, so a fresh Sweatshirt always starts
                        ' at 1, whatever udtDefault.ArmDrop holds.
                        cmbArmhole.Text = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                    End If

                ' Height, length and point are zeroed and locked whatever gbLoadStyle is, so a
                ' loaded Bolero never keeps saved shoulder values; the side arm point stays as
                ' EnableArmShape(True) left it.
                Case "Bolero"

                    udtStyle.ArmholeType = eArmholeType.Standard
                    AllFormSettings.EnableArmShape(True)
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"

                Case "Tee Shirt", "Tie Front", "Side Placket", "Coveralls"

                    udtStyle.ArmholeType = eArmholeType.Butterfly
                    AllFormSettings.EnableArmShape(False)

                    If gbLoadStyle = False Then
                        'Make sure Shoulder Length has a value  
                        If udtSetting.ShoulderLength <= 0 Then
                            ' Only a zero or negative length is raised to 0.5; a positive saved or
                            ' typed value is left alone, and a loaded style skips this check
                            ' entirely.
                            udtSetting.ShoulderLength = 0.5
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If
                    End If

                Case "Sleeveless"

                    udtStyle.ArmholeType = eArmholeType.Sleeveless
                    AllFormSettings.EnableArmShape(True)
                    ' Sleeveless styles expect a negative shoulder length. Any value of zero or
                    ' more becomes -0.5, while an existing negative value is kept. This check runs
                    ' on load too, unlike the Tank case below.
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -0.5
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If

                Case "Jumper"

                    udtStyle.ArmholeType = eArmholeType.Sleeveless
                    AllFormSettings.EnableArmShape(True)
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -0.75
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If

                    ' On a fresh selection the drop was just reset to udtDefault.ArmDrop, so it is
                    ' raised to 1 here only when that default, or a loaded drop, is exactly zero.
                    If udtSetting.ArmDropSetting = 0 Then
                        udtSetting.ArmDropSetting = 1
                        cmbArmhole.Text = Math.Round(udtSetting.ArmDropSetting * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If

                Case "Classic Vest", "Bolero Vest", "Pinafore Vest"

                    udtStyle.ArmholeType = eArmholeType.Sleeveless
                    AllFormSettings.EnableArmShape(True)
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -0.5
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If


                Case "Tank", "Pinafore"

                    udtStyle.ArmholeType = eArmholeType.Sleeveless
                    AllFormSettings.EnableArmShape(True)
                    ' Tank and Pinafore push the shoulder length to -1 only on a fresh selection;
                    ' a loaded style keeps its saved length even when it is zero or positive.
                    If gbLoadStyle = False Then
                        If udtSetting.ShoulderLength >= 0 Then
                            udtSetting.ShoulderLength = -1
                            cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If
                    End If

                ' EnableArmShape is not called here, so any control not locked below keeps the
                ' enabled state left by the previous style. The field zeroed is
                ' udtSetting.Armdrop, which is separate from the ArmDropSetting reset at the top.
                Case "Formal Vest"

                    udtStyle.ArmholeType = eArmholeType.Sleeveless
                    cmbArmhole.Enabled = False
                    cmbArmhole.Text = "0"
                    udtSetting.Armdrop = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    If udtSetting.ShoulderLength >= 0 Then
                        udtSetting.ShoulderLength = -1
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If

                Case "Dress Shirt" 'Set Shoulder Length to 0

                    udtStyle.ArmholeType = eArmholeType.Butterfly
                    AllFormSettings.EnableArmShape(True)

                    ' EnableArmShape(True) runs first so that these lines can lock and zero just
                    ' the shoulder and side-arm controls; reversing the order would leave them
                    ' enabled.
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                Case "Jeans", "Motorcyle"

                    udtStyle.ArmholeType = eArmholeType.Butterfly
                    AllFormSettings.EnableArmShape(False)
                    ' Only an exact zero is replaced with 1, so a negative length carried over
                    ' from a sleeveless style survives. For example, a switch from Sleeveless at
                    ' -0.5 keeps -0.5.
                    If udtSetting.ShoulderLength = 0 Then
                        udtSetting.ShoulderLength = 1
                        cmbShoulderLength.Text = Math.Round(udtSetting.ShoulderLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Casual Shirt", "Oversized Shirt", "Oversized", "Caftan", "Hoodie", "Casual"

                    ' All four shoulder and side-arm values are zeroed and locked every time,
                    ' loads included.
                    udtStyle.ArmholeType = eArmholeType.Open
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Peasant"

                    ' Peasant also forces the sleeve style in both its enum and text forms, which
                    ' keeps udtStyle and udtStyleText in step; the side arm point is not touched.
                    udtStyle.ArmholeType = eArmholeType.Peasant
                    udtStyle.SleeveStyle = eSleeveStyle.Peasant
                    udtStyleText.SleeveStyle = "Peasant"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                Case "Poncho"

                    udtStyle.ArmholeType = eArmholeType.Dolman
                    udtStyle.SleeveStyle = eSleeveStyle.Dolman
                    udtStyleText.SleeveStyle = "Dolman"

                    ' ArmholeType was set to Dolman just above and is replaced here, so a Poncho
                    ' ends with ArmholeType None while its sleeve style stays Dolman.
                    udtStyle.ArmholeType = eArmholeType.None
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    udtSetting.Armdrop = 0
                    cmbArmhole.Text = "0"
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Dolman"

                    udtStyle.ArmholeType = eArmholeType.Dolman
                    udtStyle.SleeveStyle = eSleeveStyle.Dolman
                    udtStyleText.SleeveStyle = "Dolman"
                    AllFormSettings.EnableArmShape(False)
                    ' Re-enables the armhole drop after the group call disabled it, so Dolman
                    ' keeps an editable drop while the shoulder and side-arm controls stay zeroed.
                    cmbArmhole.Enabled = True
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Shrug", "Overlapped Shrug"

                    udtStyle.ArmholeType = eArmholeType.Dolman
                    udtStyle.SleeveStyle = eSleeveStyle.Dolman
                    udtStyleText.SleeveStyle = "Dolman"
                    AllFormSettings.EnableArmShape(False)
                    ' The armhole combo is locked, but its text and the stored drop are left as
                    ' they were.
                    cmbArmhole.Enabled = False
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"

                Case "Raglan"

                    udtStyle.ArmholeType = eArmholeType.Raglan
                    udtStyle.SleeveStyle = eSleeveStyle.Raglan
                    ' RaglanStyle 1 is paired here with the text One Piece, and both forms are set
                    ' together; the side arm point is left unchanged for Raglan.
                    udtStyle.RaglanStyle = 1
                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyleText.RaglanStyle = "One Piece"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                ' Same as Raglan, except that the side arm point is also zeroed and locked.
                Case "Warm Up"

                    udtStyle.ArmholeType = eArmholeType.Raglan
                    udtStyle.SleeveStyle = eSleeveStyle.Raglan
                    udtStyle.RaglanStyle = 1
                    udtStyleText.SleeveStyle = "Raglan"
                    udtStyleText.RaglanStyle = "One Piece"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Kimono"

                    udtStyle.ArmholeType = eArmholeType.Kimono
                    udtStyle.SleeveStyle = eSleeveStyle.Kimono
                    udtStyleText.SleeveStyle = "Kimono"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Hooded Wrap"

                    ' Same as Kimono, except that the armhole combo is also locked and
                    ' udtStyleText.SleeveStyle is not set, so the text keeps its previous value.
                    udtStyle.ArmholeType = eArmholeType.Kimono
                    udtStyle.SleeveStyle = eSleeveStyle.Kimono
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0

                Case "Cape", "Capelet", "Pleated Shrug"

                    udtStyle.ArmholeType = eArmholeType.None
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    udtSetting.Armdrop = 0
                    cmbArmhole.Text = "0"
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                    ' Besides arm shape, the cape group locks waist ease and hip ease; the layered
                    ' group below locks facings and hem width instead.
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False

                Case "Layered Cape", "Petal Capelet", "Cloak"

                    udtStyle.ArmholeType = eArmholeType.None
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    udtSetting.Armdrop = 0
                    cmbArmhole.Text = "0"
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"
                    cmbFacings.Enabled = False
                    cmbHemWidth.Enabled = False

                Case "Sundress", "Halter", "Tie Top", "Bib Top", "Overalls"

                    udtStyle.ArmholeType = eArmholeType.None
                    AllFormSettings.EnableArmShape(False)
                    ' The armhole combo is locked without its value being zeroed, and the side arm
                    ' point is not changed.
                    cmbArmhole.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderHeight.Text = "0"
                    cmbShoulderLength.Enabled = False
                    udtSetting.ShoulderLength = 0
                    cmbShoulderLength.Text = "0"
                    cmbShoulderPoint.Enabled = False
                    udtSetting.ShoulderPoint = 0
                    cmbShoulderPoint.Text = "0"

                Case "Leotard", "Skirted Leotard", "Bodysuit"

                    ' Only the armhole type and the group disable apply here; no shoulder value is
                    ' forced.
                    udtStyle.ArmholeType = eArmholeType.Butterfly
                    AllFormSettings.EnableArmShape(False)

            End Select

            ' Cleared after every pass that completes, whichever style case ran.
            gbResetShoulderLength = False

        Catch ex As Exception
            ' Logs the failing routine's name with the exception and shows no dialog, so the style
            ' change carries on with whatever was set before the error.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMsg, ex)
        End Try

    End Sub
#End Region
#Region "Center Extension"
    ''' <summary>
    ''' Enables or disables the center front and center back extension combos together. Garment
    ''' types 3 and 8 are judged by the lower style LStyle, and types 2 and 4 by the upper style
    ''' UStyle. Any other garment type leaves both extensions untouched.
    ''' </summary>
    Friend Sub EnableCenterExtensionByStyle()

        Select Case giGarmentType
            Case 3, 8 'dresses, skirts
                Select Case udtStyleText.LStyle
                    Case "Box Pleats", "Knife Pleats", "Circle", "Slinky", "Handkerchief", "Inset Hem", "Tiered", "Paper Bag",
                     "Flounced", "Asymmetrical", "Eight Panel", "Sarong", "Chevron", "Dirndl", "Crinoline", "Petticoat", "Hoop Skirt",
                     "Scarf Hem", "Draped", "Puzzle"
                        modComboSettings.EnableCfExtension(False)
                        modComboSettings.EnableCbExtension(False)
                    Case Else
                        modComboSettings.EnableCfExtension(True)
                        modComboSettings.EnableCbExtension(True)
                End Select
            Case 2, 4 'tops, outerwear
                Select Case udtStyleText.UStyle
                    ' Matches are exact strings, so a style name turns the extensions off only
                    ' when it is spelled exactly as UStyle holds it; any other name falls to Case
                    ' Else and enables both.
                    Case "Pinafore", "Tie Front", "Dress Shirt", "Caftan", "Casual Shirt", "Oversized Shirt", "Classic Vest",
                     "Pinafore Vest", "Bolero Vest", "Peasant", "Box", "Cape", "Oversized", "Crop Top", "Jeans", "Bolero",
                      "Shrug", "Hoodie", "Hooded Wrap", "Motorcycle", "Capelet", "Poncho", "Layered Cape", "Pleated Shrug",
                       "Petal Capelet", "Cloak", "Formal Vest", "Tail Coat", "Warm Up"
                        modComboSettings.EnableCfExtension(False)
                        modComboSettings.EnableCbExtension(False)
                    Case Else
                        modComboSettings.EnableCfExtension(True)
                        modComboSettings.EnableCbExtension(True)
                End Select
        End Select

    End Sub
#End Region
#Region "Dress Waist Lengths"

    'If user selects a waist length setting that is invalid based on style,
    'change it to a valid one

    Friend Sub EnableDressWaistLengthsByStyle()

        ' Pinafore, Peasant, Overalls, Bodysuit and Skirted Leotard lock the length buttons and
        ' force NoWaistLength, but the two groups store different text: Dress Length and No
        ' Waistline. ULengthBtns is indexed by the ULength value, so checking
        ' ULengthBtns(udtStyle.ULength) selects the button for the value just stored.
        Select Case udtStyleText.UStyle
            Case "Pinafore", "Peasant"
                AllFormSettings.EnableDressWaistLengths(False)
                udtStyle.ULength = ePantsULength.NoWaistLength
                udtStyleText.ULength = "Dress Length"
                ULengthBtns(udtStyle.ULength).Checked = True
            Case "Raglan", "Tie Top", "Kimono", "Dolman", "Sundress", "Halter", "Jumper"
                AllFormSettings.EnableDressWaistLengths(True)
                ' HipLength is disabled after the group enable so that the button stays off. A
                ' style already at HipLength falls back to WaistLength, keeping the value, the
                ' text and the checked button in step.
                ULengthBtns(ePantsULength.HipLength).Enabled = False
                If udtStyle.ULength = ePantsULength.HipLength Then
                    udtStyle.ULength = ePantsULength.WaistLength
                    udtStyleText.ULength = "Waist Length"
                    ULengthBtns(udtStyle.ULength).Checked = True
                End If
            ' Handled exactly like the previous case.
            Case "Bib Top"
                AllFormSettings.EnableDressWaistLengths(True)
                ULengthBtns(ePantsULength.HipLength).Enabled = False
                If udtStyle.ULength = ePantsULength.HipLength Then
                    udtStyle.ULength = ePantsULength.WaistLength
                    udtStyleText.ULength = "Waist Length"
                    ULengthBtns(udtStyle.ULength).Checked = True
                End If
            Case "Overalls", "Bodysuit", "Skirted Leotard"
                AllFormSettings.EnableDressWaistLengths(False)
                udtStyle.ULength = ePantsULength.NoWaistLength
                udtStyleText.ULength = "No Waistline"
                ULengthBtns(udtStyle.ULength).Checked = True
            Case "Leotard"
                AllFormSettings.EnableDressWaistLengths(True)
                ' Uses raw indices: button 1 is blocked, and a value of 1 falls back to 0. Since
                ' ULength cannot be 1 after this case, the blousing check below always disables
                ' blousing for Leotard.
                ULengthBtns(1).Enabled = False
                If udtStyle.ULength = 1 Then
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                    ULengthBtns(udtStyle.ULength).Checked = True
                End If
            Case Else
                AllFormSettings.EnableDressWaistLengths(True)

        End Select
        ' Blousing is allowed only when ULength is 1. For any other value, blousing is zeroed in
        ' both the setting and the combo before the combo is locked, so a Leotard moved from 1 to
        ' 0 ends with blousing at 0 and disabled.
        If udtStyle.ULength = 1 Then
            cmbBlousing.Enabled = True
        Else
            udtSetting.Blousing = 0
            cmbBlousing.Text = "0"
            cmbBlousing.Enabled = False
        End If

    End Sub
#End Region
#Region "Center Back Shape"
    'Updated based on PD document 8/4/2010
    Friend Sub EnableCenterBackShapeByStyle()
        ' Only garment type 4 is examined; for every other type the center back shape control
        ' keeps its current state. The listed styles disable it, and all other upper styles enable
        ' it.
        Select Case giGarmentType
            Case 4
                Select Case udtStyleText.UStyle
                    Case "Box", "Cape", "Oversized", "Cropped", "Panel", "Jeans", "Bolero", "Peplum", "Shrug", "Hooded Wrap",
                         "Warm Up", "Hoodie", "Capelet", "Poncho", "Layered Cape", "Pleated Shrug", "Petal Capelet", "Cloak",
                         "Tail Coat"
                        AllFormSettings.EnableCbShape(False)
                    Case Else
                        AllFormSettings.EnableCbShape(True)
                End Select
        End Select
    End Sub

#End Region
#Region "Yokes"
    Friend Sub EnableYokesByStyle()

        ' Only ever enables the front and back yoke checkboxes, and only for the five listed
        ' styles. No branch disables them, so for other styles they keep whatever state earlier
        ' code set.
        Select Case udtStyleText.UStyle
            Case "Classic", "Sleeveless", "Tee Shirt", "Dolman", "Yoked"
                chkFYoke.Enabled = True
                chkBYoke.Enabled = True
        End Select

    End Sub
#End Region
#Region "Waist Casing"
#End Region
#Region "Waist Fit"

#End Region
#Region "Hemline Sweep"

#End Region
#Region "Hem Shape"

    'Updated 9/01/2010 base on PD document published 8/4/2010

#End Region
#Region "Hemline Treatment"

#End Region
#Region "Pleats"

    'NOTE: Pleat positions and other information is set in SetSequenceByStyle, SetLogicByStyle and SetPatternPiecesByStyle

#End Region
#Region "Pleats for Dresses and Skirts"

#End Region

End Module
