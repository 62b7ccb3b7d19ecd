''' <summary>
''' Translates the integer garment-type codes (1–14, 100, and the group 16, 18, 19, 20) into display
''' names, style-name text, pattern and summary folders, and the form that creates styles. It also
''' maps names back to codes, and answers whether the current or previous form is a style screen.
''' ChangeGarmentType is the entry point that switches screens: it reloads config and measurements,
''' unloads the old form, picks the new form from giGarmentType through GetFormNameForCreateStyle,
''' and shows it. For code 2, the text, path and form depend on udtGlobal.CameoModule. The two path
''' builders also depend on udtGlobal.BodyType.
''' </summary>
Module modLIBStartUp

    ''' <summary>
    ''' Expects giGarmentType to already hold the new type, because the form name is derived from it
    ''' near the end.
    ''' </summary>
    Friend Sub ChangeGarmentType()

        ' Cleared before the config reload and form switch, so a hidden state left by an earlier
        ' screen does not carry into the new one.
        gbHideForm = False

        '   Reload the menus based on GarmentType.
        '   UpdateConfigSettings loads new config values
        UpdateConfigSettings()
        ' Runs after UpdateConfigSettings, so the measurements are set up from the newly loaded
        ' config values.
        SetInitialMeasurements()
        ' The previous form is unloaded before gsFormFlag is overwritten, so the old name is still
        ' in place while the unload runs.
        UnloadPrevFormLoaded()

        ' The new form name is assigned just before ShowForm, after the old form is gone.
        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()

    End Sub

    ''' <summary>
    ''' Returns True only when gsFormFlag exactly matches one of the twenty listed form names. The
    ''' function result starts as False and is never set otherwise. frmSlopers is in the list, so
    ''' the Slopers screen reports True here despite the note below.
    ''' </summary>
    Friend Function GetStyleScreenFlag() As Boolean

        '   This function determines if the current gsFormFlag indicates
        '   that we are in a screen where the measurements are changed
        '   according to the style measurements as opposed to drafting
        '   measurements as in Slopers screen.

        Select Case gsFormFlag
            ' Keep this list identical to the one in GetPreviousStyleScreenFlag. frmAccessories,
            ' which GetFormNameForCreateStyle can return, is not listed, so that screen reports
            ' False. Any form not listed leaves the function at its default of False.
            Case "frmBlouses", "frmShirts", "frmDresses", "frmJackets", "frmJumpsuits", "frmPants", "frmSheaths", "frmSkirts", "frmSlopers", "frmHistoric", "frmFoundation", "frmActivewear", "frmSwimwear", "frmInfants", "frmToddlers", "frmESkirts", "frmETops", "frmEDresses", "frmEthnic", "frmEPants"
                GetStyleScreenFlag = True
        End Select

    End Function

    ''' <summary>
    ''' Same test as GetStyleScreenFlag, applied to gsPrevFormLoadedFlag, so callers can ask about
    ''' the form being left rather than the current one.
    ''' </summary>
    Friend Function GetPreviousStyleScreenFlag() As Boolean

        '   This function determines if the current gsPrevFormLoadedFlag indicates
        '   that we are in a screen where the measurements are changed
        '   according to the style measurements as opposed to drafting
        '   measurements as in Slopers screen.

        Select Case gsPrevFormLoadedFlag
            ' frmAccessories is absent here too, so leaving the Accessories screen reports False.
            Case "frmBlouses", "frmShirts", "frmDresses", "frmJackets", "frmJumpsuits", "frmPants", "frmSheaths", "frmSkirts", "frmSlopers", "frmHistoric", "frmFoundation", "frmActivewear", "frmSwimwear", "frmInfants", "frmToddlers", "frmESkirts", "frmETops", "frmEDresses", "frmEthnic", "frmEPants"
                GetPreviousStyleScreenFlag = True
        End Select

    End Function

    ''' <summary>
    ''' Reverse of the name functions below, matched on the exact text. Only the plural or spaced
    ''' display names are recognised. For example, GetGarmentTypeName(1) gives "FitGarments", and
    ''' passing that back here gives 0, not 1. The singular "Fit Garment" from GetGarmentType also
    ''' gives 0.
    ''' </summary>
    Friend Function GetGarmentTypeFromName(ByVal sGarmentType As String) As Integer

        Select Case sGarmentType
            ' An empty name and any unknown name (the Case Else below) both give 0. No other
            ' function here has a Case 0, so 0 falls to their Case Else and acts as Fit Garments.
            Case String.Empty
                GetGarmentTypeFromName = 0
            Case "Fit Garments"
                GetGarmentTypeFromName = 1
            ' Three names share code 2, so going back from 2 to a name depends on
            ' udtGlobal.CameoModule, not on which name was passed in.
            Case "Blouses", "Shirts", "Tops"
                GetGarmentTypeFromName = 2
            Case "Dresses"
                GetGarmentTypeFromName = 3
            Case "Jackets"
                GetGarmentTypeFromName = 4
            Case "Jumpsuits"
                GetGarmentTypeFromName = 5
            Case "Pants"
                GetGarmentTypeFromName = 6
            Case "Sheaths"
                GetGarmentTypeFromName = 7
            Case "Skirts"
                GetGarmentTypeFromName = 8
            Case "Accessories"
                GetGarmentTypeFromName = 9
            Case "Swimwear"
                GetGarmentTypeFromName = 12
            Case "Infants"
                GetGarmentTypeFromName = 13
            Case "Toddlers"
                GetGarmentTypeFromName = 14
            Case "Foundation"
                GetGarmentTypeFromName = 10
            Case "Activewear"
                GetGarmentTypeFromName = 11
            Case "Historic"
                ' Historic and Collections both map to 100. No name here yields 16, 18, 19 or 20.
                GetGarmentTypeFromName = 100

            Case "Collections"
                ' "Collections" therefore comes back as "Historic" through
                ' GetGarmentTypeName(100), and as frmHistoric through GetFormNameForCreateStyle.
                GetGarmentTypeFromName = 100

            Case Else
                GetGarmentTypeFromName = 0

        End Select

    End Function

    ''' <summary>
    ''' Gives the plural, space-free name used as the folder name. It matches the last folder in the
    ''' paths built by GetFilePathForPatterns and GetFilePathForSummaries.
    ''' </summary>
    Friend Function GetGarmentTypeName(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType
            Case 1
                GetGarmentTypeName = "FitGarments"
            Case 2
                ' For code 2, CameoT and CameoEPantsT give "Tops", CameoS gives "Shirts" and
                ' CameoB gives "Blouses". Any other module gives an empty string.
                Select Case udtGlobal.CameoModule
                    Case enuModule.CameoT, enuModule.CameoEPantsT
                        GetGarmentTypeName = "Tops"
                    Case enuModule.CameoS
                        GetGarmentTypeName = "Shirts"
                    Case enuModule.CameoB
                        GetGarmentTypeName = "Blouses"
                    Case Else
                        GetGarmentTypeName = ""
                End Select
            Case 3
                GetGarmentTypeName = "Dresses"
            Case 4
                GetGarmentTypeName = "Jackets"
            Case 5
                GetGarmentTypeName = "Jumpsuits"
            Case 6
                GetGarmentTypeName = "Pants"
            Case 7
                GetGarmentTypeName = "Sheaths"
            Case 8
                GetGarmentTypeName = "Skirts"
            Case 9
                GetGarmentTypeName = "Accessories"
            Case 12
                GetGarmentTypeName = "Swimwear"
            Case 13
                GetGarmentTypeName = "Infants"
            Case 14
                GetGarmentTypeName = "Toddlers"
            Case 10
                GetGarmentTypeName = "Foundation"
            Case 11
                GetGarmentTypeName = "Activewear"
            Case 100
                GetGarmentTypeName = "Historic"

            ' All four collection codes share one name. Code 100 is kept separate as "Historic".
            Case 16, 18, 19, 20
                GetGarmentTypeName = "Collections"

            ' Covers 0, 15, 17 and any other unmapped code, so the result is never empty except in
            ' the code 2 branch above.
            Case Else
                GetGarmentTypeName = "FitGarments"

        End Select

    End Function

    ''' <summary>
    ''' Singular display text for a code, with the same module rule for code 2 as
    ''' GetGarmentTypeName.
    ''' </summary>
    Friend Function GetGarmentType(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType
            Case 1
                GetGarmentType = "Fit Garment"
            Case 2
                Select Case udtGlobal.CameoModule
                    Case enuModule.CameoT, enuModule.CameoEPantsT
                        GetGarmentType = "Top"
                    Case enuModule.CameoS
                        GetGarmentType = "Shirt"
                    Case enuModule.CameoB
                        GetGarmentType = "Blouse"
                    ' Modules other than CameoT, CameoEPantsT, CameoS and CameoB get empty text
                    ' for code 2.
                    Case Else
                        GetGarmentType = ""
                End Select
            Case 3
                GetGarmentType = "Dress"
            Case 4
                GetGarmentType = "Jacket"
            Case 5
                GetGarmentType = "Jumpsuit"
            Case 6
                GetGarmentType = "Pants"
            Case 7
                GetGarmentType = "Sheath"
            Case 8
                GetGarmentType = "Skirt"
            Case 9
                GetGarmentType = "Accessory"
            Case 12
                GetGarmentType = "Swimwear"
            Case 13
                GetGarmentType = "Infant"
            Case 14
                GetGarmentType = "Toddler"
            Case 10
                GetGarmentType = "Foundation"
            Case 11
                GetGarmentType = "Activewear"
            Case 100
                GetGarmentType = "Historic"

            Case 16, 18, 19, 20
                ' The collection codes return whatever gsCollection currently holds, so the text
                ' follows that global rather than the code.
                GetGarmentType = gsCollection

            Case Else
                GetGarmentType = "Fit Garment"

        End Select

    End Function

    ''' <summary>
    ''' Reads the global giGarmentType rather than taking a parameter. It ignores CameoModule, so
    ''' code 2 always gives "Blouse", even where the other functions give "Top" or "Shirt".
    ''' </summary>
    Friend Function GetGarmentTypeForStyleName() As String

        '   Returns the GarmentType without the spaces based upon the current giGarmentType.

        Select Case giGarmentType
            Case 1
                GetGarmentTypeForStyleName = "Fit_Garment"
            Case 2
                GetGarmentTypeForStyleName = "Blouse"
            Case 3
                GetGarmentTypeForStyleName = "Dress"
            Case 4
                GetGarmentTypeForStyleName = "Jacket"
            Case 5
                GetGarmentTypeForStyleName = "Jumpsuit"
            Case 6
                GetGarmentTypeForStyleName = "Pants"
            Case 7
                GetGarmentTypeForStyleName = "Sheath"
            Case 8
                GetGarmentTypeForStyleName = "Skirt"
            Case 9
                GetGarmentTypeForStyleName = "Accessory"
            ' Unlike GetGarmentType, code 100 is grouped with the collection codes here and
            ' returns gsCollection instead of "Historic".
            Case 16, 18, 19, 20, 100
                GetGarmentTypeForStyleName = gsCollection
            Case 12
                GetGarmentTypeForStyleName = "Swimwear"
            Case 13
                GetGarmentTypeForStyleName = "Infant"
            Case 14
                GetGarmentTypeForStyleName = "Toddler"
            Case 10
                GetGarmentTypeForStyleName = "Foundation"
            Case 11
                GetGarmentTypeForStyleName = "Activewear"
            Case Else
                GetGarmentTypeForStyleName = "Fit_Garment"

        End Select

    End Function

    ''' <summary>
    ''' Returns the form name that ChangeGarmentType stores in gsFormFlag, based on giGarmentType.
    ''' </summary>
    Friend Function GetFormNameForCreateStyle() As String

        Select Case giGarmentType
            Case 1
                GetFormNameForCreateStyle = "frmSlopers"
            Case 2
                ' Every module gets frmBlouses for code 2 except CameoS, which gets frmShirts.
                ' CameoEPantsT reaches frmBlouses through the Case Else.
                Select Case udtGlobal.CameoModule
                    Case enuModule.CameoT
                        GetFormNameForCreateStyle = "frmBlouses"
                    Case enuModule.CameoS
                        GetFormNameForCreateStyle = "frmShirts"
                    Case enuModule.CameoB
                        GetFormNameForCreateStyle = "frmBlouses"
                    Case Else
                        GetFormNameForCreateStyle = "frmBlouses"
                End Select
            Case 3
                GetFormNameForCreateStyle = "frmDresses"
            Case 4
                GetFormNameForCreateStyle = "frmJackets"
            Case 5
                GetFormNameForCreateStyle = "frmJumpsuits"
            Case 6
                GetFormNameForCreateStyle = "frmPants"
            Case 7
                GetFormNameForCreateStyle = "frmSheaths"
            Case 8
                GetFormNameForCreateStyle = "frmSkirts"
            Case 9
                GetFormNameForCreateStyle = "frmAccessories"
            Case 12
                GetFormNameForCreateStyle = "frmSwimwear"
            Case 13
                GetFormNameForCreateStyle = "frmInfants"
            Case 14
                GetFormNameForCreateStyle = "frmToddlers"
            Case 10
                GetFormNameForCreateStyle = "frmFoundation"
            Case 11
                GetFormNameForCreateStyle = "frmActivewear"
            Case 100
                GetFormNameForCreateStyle = "frmHistoric"
            ' Code 21 appears only here. In the other functions it falls to their Fit Garments
            ' default.
            Case 16, 19, 21
                GetFormNameForCreateStyle = "frmEDresses"
            Case 20
                ' Codes 20 and 18 each get their own form. frmETops and frmEPants, though listed
                ' in GetStyleScreenFlag, are never returned by this function.
                GetFormNameForCreateStyle = "frmEthnic"
            Case 18
                GetFormNameForCreateStyle = "frmESkirts"
            ' Code 0 and any unmapped code open frmSlopers, matching the Fit Garments default used
            ' elsewhere.
            Case Else
                GetFormNameForCreateStyle = "frmSlopers"

        End Select

    End Function

    ''' <summary>
    ''' Builds gsSystemPath &amp; "\Patterns\" &amp; body folder &amp; "\" &amp; garment folder. For
    ''' example, with BodyType Women and code 6 the result is gsSystemPath &amp;
    ''' "\Patterns\Women\Pants".
    ''' </summary>
    Friend Function GetFilePathForPatterns(ByVal iGarmentType As Integer) As String

        Dim sBodyType As String = ""

        ' If BodyType is none of the three values, sBodyType stays empty. The path then contains a
        ' doubled backslash, such as "\Patterns\\Pants".
        Select Case udtGlobal.BodyType
            Case enuBodyType.Men
                sBodyType = "Men"
            Case enuBodyType.Children
                sBodyType = "Children"
            Case enuBodyType.Women
                sBodyType = "Women"
        End Select

        Select Case iGarmentType
            Case 1
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\FitGarments"
            Case 2
                Select Case udtGlobal.CameoModule
                    Case enuModule.CameoT, enuModule.CameoEPantsT
                        GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Tops"
                    Case enuModule.CameoS
                        GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Shirts"
                    Case enuModule.CameoB
                        GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Blouses"
                    Case Else
                        ' For code 2 with any other module, the whole result is empty, not just
                        ' the last folder.
                        GetFilePathForPatterns = ""
                End Select
            Case 3
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Dresses"
            Case 4
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Jackets"
            Case 5
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Jumpsuits"
            Case 6
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Pants"
            Case 7
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Sheaths"
            Case 8
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Skirts"
            Case 9
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Accessories"
            Case 10
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Foundation"
            Case 11
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Activewear"
            Case 12
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Swimwear"
            Case 14
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Toddlers"
            Case 13
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Infants"

            Case 100
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Historic"

            ' All collection codes share the one Collections folder. Code 21 falls to the
            ' FitGarments folder below.
            Case 16, 18, 19, 20
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\Collections"

            ' Code 0 and unmapped codes resolve to the FitGarments folder, so only the code 2
            ' branch can return an empty path.
            Case Else
                GetFilePathForPatterns = gsSystemPath & "\Patterns\" & sBodyType & "\FitGarments"

        End Select


    End Function

    ''' <summary>
    ''' Same structure as GetFilePathForPatterns, rooted at "\Styles\Summaries\". For example,
    ''' BodyType Men with code 3 gives gsSystemPath &amp; "\Styles\Summaries\Men\Dresses".
    ''' </summary>
    Friend Function GetFilePathForSummaries(ByVal iGarmentType As Integer) As String

        Dim sBodyType As String = ""

        ' An unmatched BodyType leaves sBodyType empty, which produces a doubled backslash in the
        ' path.
        Select Case udtGlobal.BodyType
            Case enuBodyType.Men
                sBodyType = "Men"
            Case enuBodyType.Children
                sBodyType = "Children"
            Case enuBodyType.Women
                sBodyType = "Women"
        End Select

        Select Case iGarmentType
            Case 1
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\FitGarments"
            Case 2
                Select Case udtGlobal.CameoModule
                    Case enuModule.CameoT, enuModule.CameoEPantsT
                        GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Tops"
                    Case enuModule.CameoS
                        GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Shirts"
                    Case enuModule.CameoB
                        GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Blouses"
                    Case Else
                        ' As with the pattern path, code 2 under any other module returns an empty
                        ' string for the whole path.
                        GetFilePathForSummaries = ""
                End Select
            Case 3
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Dresses"
            Case 4
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Jackets"
            Case 5
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Jumpsuits"
            Case 6
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Pants"
            Case 7
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Sheaths"
            Case 8
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Skirts"
            Case 9
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Accessories"
            Case 10
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Foundation"
            Case 11
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Activewear"
            Case 12
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Swimwear"
            Case 14
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Toddlers"
            Case 13
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Infants"

            Case 100
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Historic"

            ' The collection codes all point to the shared Collections folder. Code 100 has its
            ' own Historic folder above.
            Case 16, 18, 19, 20
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Collections"

            ' Code 0 and any code not listed, including 15, 17 and 21, use the FitGarments
            ' summaries folder.
            Case Else
                GetFilePathForSummaries = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\FitGarments"

        End Select

    End Function

End Module
