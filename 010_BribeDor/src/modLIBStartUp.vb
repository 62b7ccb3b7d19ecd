''' <summary>
''' Maps garment-type codes, together with the global CameoModule and BodyType settings, to form
''' names, display names, style-name words and folder paths, and switches the program to the form
''' for the current garment type. ChangeGarmentType drives the switch: it refreshes settings and
''' measurements, unloads the earlier form, then takes the new form name from
''' GetFormNameForCreateStyle and shows it. The two flag functions test the current and previous
''' form names against the same list of style screens. The codes recur across every Select here, so
''' a new garment type needs a case in each of them.
''' </summary>
Module modLIBStartUp

    ''' <summary>
    ''' Switches to the form for giGarmentType. gbHideForm is cleared first so that this path always
    ''' runs with it False, whatever an earlier call left there.
    ''' </summary>
    Friend Sub ChangeGarmentType()

        gbHideForm = False

        UpdateConfigSettings()
        SetInitialMeasurements()
        UnloadPrevFormLoaded()

        ' gsFormFlag is assigned only after the three calls above, so they all run while it still
        ' holds the earlier value. It is set before ShowForm, so ShowForm is called with the new
        ' name already in place.
        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()

    End Sub

    ''' <summary>
    ''' Returns True only when gsFormFlag matches one of the listed names. Any other name falls out
    ''' of the Select without a Return, so the function gives Boolean's default, False. For example,
    ''' "frmAccessories", which GetFormNameForCreateStyle returns for code 9, is not listed, so this
    ''' gives False.
    ''' </summary>
    Friend Function GetStyleScreenFlag() As Boolean

        Select Case gsFormFlag
            Case "frmBlouses",
                    "frmShirts",
                    "frmDresses",
                    "frmJackets",
                    "frmJumpsuits",
                    "frmPants",
                    "frmSheaths",
                    "frmSkirts",
                    "frmSlopers",
                    "frmHistoric",
                    "frmFoundation",
                    "frmActivewear",
                    "frmSwimwear",
                    "frmInfants",
                    "frmToddlers",
                    "frmESkirts",
                    "frmETops",
                    "frmEDresses",
                    "frmEthnic",
                    "frmEPants"
                Return True
        End Select

    End Function

    ''' <summary>
    ''' This is the same test as GetStyleScreenFlag, run against gsPrevFormLoadedFlag instead, and
    ''' it also gives False when nothing matches. The two name lists must be edited together, or a
    ''' form could count as a style screen when current but not when previous.
    ''' </summary>
    Friend Function GetPreviousStyleScreenFlag() As Boolean

        Select Case gsPrevFormLoadedFlag
            Case "frmBlouses",
                    "frmShirts",
                    "frmDresses",
                    "frmJackets",
                    "frmJumpsuits",
                    "frmPants",
                    "frmSheaths",
                    "frmSkirts",
                    "frmSlopers",
                    "frmHistoric",
                    "frmFoundation",
                    "frmActivewear",
                    "frmSwimwear",
                    "frmInfants",
                    "frmToddlers",
                    "frmESkirts",
                    "frmETops",
                    "frmEDresses",
                    "frmEthnic",
                    "frmEPants"
                Return True
        End Select

    End Function

    ''' <summary>
    ''' Turns a display name back into a garment code. An empty string and an unknown name both give
    ''' 0. Three names share code 2. The name for code 1 is "Fit Garments" with a space, so passing
    ''' in GetGarmentTypeName(1), which is "FitGarments", gives 0 rather than 1.
    ''' </summary>
    Friend Function GetGarmentTypeFromName(ByVal sGarmentType As String) As Integer

        Select Case sGarmentType
            Case String.Empty
                Return 0
            Case "Fit Garments"
                Return 1
            Case "Blouses", "Shirts", "Tops"
                Return 2
            Case "Dresses"
                Return 3
            Case "Jackets"
                Return 4
            Case "Jumpsuits"
                Return 5
            Case "Pants"
                Return 6
            Case "Sheaths"
                Return 7
            Case "Skirts"
                Return 8
            Case "Accessories"
                Return 9
            Case "Swimwear"
                Return 12
            Case "Infants"
                Return 13
            Case "Toddlers"
                Return 14
            Case "Foundation"
                Return 10
            Case "Activewear"
                Return 11
            Case "Historic"
                Return 15
            Case "Collections"
                Return 16
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Returns the plural, folder-style name for a code. Code 2 depends on CameoModule: both
    ''' sleeve-top modules give "Tops", and any module not listed gives an empty string. Any code
    ''' without a case, including 0, falls to "FitGarments".
    ''' </summary>
    Friend Function GetGarmentTypeName(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType
            Case 1
                Return "FitGarments"
            Case 2
                Select Case udtGlobal.CameoModule
                    Case enumCameoModule.cmShortSleeveTops,
                            enumCameoModule.cmLongSleeveTops
                        Return "Tops"
                    Case enumCameoModule.cmShirts
                        Return "Shirts"
                    Case enumCameoModule.cmBlouses
                        Return "Blouses"
                    Case Else
                        Return ""
                End Select
            Case 3
                Return "Dresses"
            Case 4
                Return "Jackets"
            Case 5
                Return "Jumpsuits"
            Case 6
                Return "Pants"
            Case 7
                Return "Sheaths"
            Case 8
                Return "Skirts"
            Case 9
                Return "Accessories"
            Case 12
                Return "Swimwear"
            Case 13
                Return "Infants"
            Case 14
                Return "Toddlers"
            Case 10
                Return "Foundation"
            Case 11
                Return "Activewear"
            Case 15
                Return "Historic"
            ' Select Case takes the first Case that matches. If one of the gtPMB constants equals
            ' a code handled above, the earlier case wins and this line never sees that code.
            Case 16, gtPMB05, gtPMB06, gtPMB08, gtPMB07
                Return "Collections"
            Case Else
                Return "FitGarments"
        End Select

    End Function

    ''' <summary>
    ''' Returns the singular display name for a code. The collection constants give the current
    ''' gsCollection text, not a fixed word. Code 16 has no case here, so it gives "Fit Garment",
    ''' while GetGarmentTypeName gives "Collections" for the same code.
    ''' </summary>
    Friend Function GetGarmentType(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType
            Case 1
                Return "Fit Garment"
            Case 2
                ' As in GetGarmentTypeName, a CameoModule outside the three listed groups makes
                ' code 2 return an empty string.
                Select Case udtGlobal.CameoModule
                    Case enumCameoModule.cmShortSleeveTops,
                            enumCameoModule.cmLongSleeveTops
                        Return "Top"
                    Case enumCameoModule.cmShirts
                        Return "Shirt"
                    Case enumCameoModule.cmBlouses
                        Return "Blouse"
                    Case Else
                        Return ""
                End Select
            Case 3
                Return "Dress"
            Case 4
                Return "Jacket"
            Case 5
                Return "Jumpsuit"
            Case 6
                Return "Pants"
            Case 7
                Return "Sheath"
            Case 8
                Return "Skirt"
            Case 9
                Return "Accessory"
            Case 12
                Return "Swimwear"
            Case 13
                Return "Infant"
            Case 14
                Return "Toddler"
            Case 10
                Return "Foundation"
            Case 11
                Return "Activewear"
            Case 15
                Return "Historic"
            Case gtPMB05, gtPMB06, gtPMB07, gtPMB08
                Return gsCollection
            Case Else
                Return "Fit Garment"
        End Select

    End Function

    ''' <summary>
    ''' Reads the global giGarmentType rather than taking a parameter. Code 1 gives "Fit_Garment"
    ''' with an underscore, and code 2 always gives "Blouse" whatever the CameoModule.
    ''' </summary>
    Friend Function GetGarmentTypeForStyleName() As String

        Select Case giGarmentType
            Case 1
                Return "Fit_Garment"
            Case 2
                Return "Blouse"
            Case 3
                Return "Dress"
            Case 4
                Return "Jacket"
            Case 5
                Return "Jumpsuit"
            Case 6
                Return "Pants"
            Case 7
                Return "Sheath"
            Case 8
                Return "Skirt"
            Case 9
                Return "Accessory"
            ' Code 15 is grouped with the collection constants here, so it returns gsCollection
            ' rather than "Historic" as the other lookups do.
            Case 15, gtPMB05, gtPMB06, gtPMB07, gtPMB08
                Return gsCollection
            Case 12
                Return "Swimwear"
            Case 13
                Return "Infant"
            Case 14
                Return "Toddler"
            Case 10
                Return "Foundation"
            Case 11
                Return "Activewear"
            Case Else
                Return "Fit_Garment"
        End Select

    End Function

    ''' <summary>
    ''' Chooses the form that ChangeGarmentType stores in gsFormFlag. Codes without a case, such as
    ''' 0 or 16, fall to "frmSlopers", the same form as code 1.
    ''' </summary>
    Friend Function GetFormNameForCreateStyle() As String

        Select Case giGarmentType
            Case 1
                Return "frmSlopers"
            Case 2
                ' Only cmShirts leaves early. Every other module, including both sleeve-top
                ' modules, drops out of this inner Select to the "frmBlouses" return below.
                Select Case udtGlobal.CameoModule
                    Case enumCameoModule.cmShirts
                        Return "frmShirts"
                End Select
                Return "frmBlouses"
            Case 3
                Return "frmDresses"
            Case 4
                Return "frmJackets"
            Case 5
                Return "frmJumpsuits"
            Case 6
                Return "frmPants"
            Case 7
                Return "frmSheaths"
            Case 8
                Return "frmSkirts"
            Case 9
                Return "frmAccessories"
            Case 12
                Return "frmSwimwear"
            Case 13
                Return "frmInfants"
            Case 14
                Return "frmToddlers"
            Case 10
                Return "frmFoundation"
            Case 11
                Return "frmActivewear"
            Case 15
                Return "frmHistoric"
            ' gtPMB09 appears only in this lookup. The collection constants split across three
            ' forms: 05, 07 and 09 give "frmEDresses", 08 gives "frmEthnic" and 06 gives
            ' "frmESkirts".
            Case gtPMB05, gtPMB07, gtPMB09
                Return "frmEDresses"
            Case gtPMB08
                Return "frmEthnic"
            Case gtPMB06
                Return "frmESkirts"
            Case Else
                Return "frmSlopers"
        End Select

    End Function

    ''' <summary>
    ''' Builds gsSystemPath &amp; "\Patterns\" &amp; gender &amp; "\" &amp; folder. For example,
    ''' BodyType 0 with code 6 gives gsSystemPath &amp; "\Patterns\Women\Pants".
    ''' </summary>
    Friend Function GetFilePathForPatterns(ByVal iGarmentType As Integer) As String

        Dim sGender As String = ""

        ' A BodyType other than 0, 1 or 2 leaves sGender empty, which yields a path with two
        ' backslashes together, such as "\Patterns\\Pants".
        Select Case udtGlobal.BodyType
            Case 1
                sGender = "Men"
            Case 2
                sGender = "Children"
            Case 0
                sGender = "Women"
        End Select

        Select Case iGarmentType
            Case 1
                Return gsSystemPath & "\Patterns\" & sGender & "\FitGarments"
            Case 2
                ' When code 2 meets an unlisted CameoModule, the function returns an empty string
                ' instead of any path, so callers get no folder at all.
                Select Case udtGlobal.CameoModule
                    Case enumCameoModule.cmShortSleeveTops,
                            enumCameoModule.cmLongSleeveTops
                        Return gsSystemPath & "\Patterns\" & sGender & "\Tops"
                    Case enumCameoModule.cmShirts
                        Return gsSystemPath & "\Patterns\" & sGender & "\Shirts"
                    Case enumCameoModule.cmBlouses
                        Return gsSystemPath & "\Patterns\" & sGender & "\Blouses"
                    Case Else
                        Return ""
                End Select
            Case 3
                Return gsSystemPath & "\Patterns\" & sGender & "\Dresses"
            Case 4
                Return gsSystemPath & "\Patterns\" & sGender & "\Jackets"
            Case 5
                Return gsSystemPath & "\Patterns\" & sGender & "\Jumpsuits"
            Case 6
                Return gsSystemPath & "\Patterns\" & sGender & "\Pants"
            Case 7
                Return gsSystemPath & "\Patterns\" & sGender & "\Sheaths"
            Case 8
                Return gsSystemPath & "\Patterns\" & sGender & "\Skirts"
            Case 9
                Return gsSystemPath & "\Patterns\" & sGender & "\Accessories"
            Case 10
                Return gsSystemPath & "\Patterns\" & sGender & "\Foundation"
            Case 11
                Return gsSystemPath & "\Patterns\" & sGender & "\Activewear"
            Case 12
                Return gsSystemPath & "\Patterns\" & sGender & "\Swimwear"
            Case 14
                Return gsSystemPath & "\Patterns\" & sGender & "\Toddlers"
            Case 13
                Return gsSystemPath & "\Patterns\" & sGender & "\Infants"
            Case 15
                Return gsSystemPath & "\Patterns\" & sGender & "\Historic"
            Case gtPMB05, gtPMB06, gtPMB07, gtPMB08
                Return gsSystemPath & "\Patterns\" & sGender & "\Collections"
            ' Code 16 has no case here and lands in FitGarments, while the gtPMB constants above
            ' go to Collections.
            Case Else
                Return gsSystemPath & "\Patterns\" & sGender & "\FitGarments"
        End Select

    End Function


    ''' <summary>
    ''' Follows the same gender and folder rules as GetFilePathForPatterns, but under
    ''' "\Styles\Summaries\". For example, BodyType 1 with code 4 gives gsSystemPath &amp;
    ''' "\Styles\Summaries\Men\Jackets". Folder changes should be made in both functions so the
    ''' pattern and summary trees stay parallel.
    ''' </summary>
    Friend Function GetFilePathForSummaries(ByVal iGarmentType As Integer) As String

        Dim sGender As String = ""

        Select Case udtGlobal.BodyType
            Case 1
                sGender = "Men"
            Case 2
                sGender = "Children"
            Case 0
                sGender = "Women"
        End Select

        Select Case iGarmentType
            Case 1
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\FitGarments"
            Case 2
                Select Case udtGlobal.CameoModule
                    Case enumCameoModule.cmShortSleeveTops,
                            enumCameoModule.cmLongSleeveTops
                        Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Tops"
                    Case enumCameoModule.cmShirts
                        Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Shirts"
                    Case enumCameoModule.cmBlouses
                        Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Blouses"
                    Case Else
                        Return ""
                End Select
            Case 3
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Dresses"
            Case 4
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Jackets"
            Case 5
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Jumpsuits"
            Case 6
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Pants"
            Case 7
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Sheaths"
            Case 8
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Skirts"
            Case 9
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Accessories"
            Case 10
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Foundation"
            Case 11
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Activewear"
            Case 12
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Swimwear"
            Case 14
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Toddlers"
            Case 13
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Infants"
            Case 15
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Historic"
            Case gtPMB05, gtPMB06, gtPMB07, gtPMB08
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\Collections"
            Case Else
                Return gsSystemPath & "\Styles\Summaries\" & sGender & "\FitGarments"
        End Select

    End Function

End Module
