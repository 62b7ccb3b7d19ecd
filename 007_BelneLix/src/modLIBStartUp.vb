''' <summary>
''' Maps an integer garment type to several things: display names, folder names, style-name text,
''' the form to open, and pattern and summary folder paths. It also maps a folder name back to a
''' type. ChangeGarmentType ties these together: it refreshes settings and measurements, unloads the
''' previously loaded form, stores the form name for giGarmentType in gsFormFlag and then shows a
''' form. The two flag functions test gsFormFlag and gsPrevFormLoadedFlag against the same list of
''' style-screen form names. For the blouse type, most mappers also branch on udtGlobal.CameoModule,
''' and the path builders branch on udtGlobal.BodyType, so those globals need to be set before these
''' functions are called.
''' </summary>
Friend Module modLIBStartUp
	'********************************************************************************************
	'Description:  All procedures having to do with changing styles and the garment type goes here
	'********************************************************************************************
	Friend Sub ChangeGarmentType()

		gbHideForm = False
		UpdateConfigSettings()
		SetInitialMeasurements()

		' This runs before gsFormFlag is reassigned, so gsFormFlag still holds the old form name
		' while the previous form is unloaded.
		UnloadPrevFormLoaded()

		' GetFormNameForCreateStyle reads giGarmentType, so giGarmentType must already hold the
		' new type when this sub is called; an unmatched type yields "frmSlopers".
		gsFormFlag = GetFormNameForCreateStyle()

		Call ShowForm()

	End Sub
	''' <summary>
	''' True only when gsFormFlag names one of the listed style screens; any other value, including
	''' an empty string, falls through and returns the Boolean default False. "frmAccessories",
	''' which GetFormNameForCreateStyle can return, is not in this list.
	''' </summary>
	Friend Function GetStyleScreenFlag() As Boolean

		Select Case gsFormFlag

			Case "frmBlouses", "frmShirts", "frmDresses", "frmJackets", "frmJumpsuits", "frmPants", "frmSheaths", "frmSkirts", "frmSlopers", "frmHistoric", _
					"frmFoundation", "frmActivewear", "frmSwimwear", "frmInfants", "frmToddlers", "frmESkirts", "frmETops", "frmEDresses", "frmEthnic", "frmEPants"
				GetStyleScreenFlag = True

		End Select

	End Function
	''' <summary>
	''' Uses the same list as GetStyleScreenFlag but tests gsPrevFormLoadedFlag. A new style form
	''' name has to be added to both lists, or the two flags will disagree for it.
	''' </summary>
	Friend Function GetPreviousStyleScreenFlag() As Boolean

		Select Case gsPrevFormLoadedFlag

			Case "frmBlouses", "frmShirts", "frmDresses", "frmJackets", "frmJumpsuits", "frmPants", "frmSheaths", "frmSkirts", "frmSlopers", "frmHistoric", _
					"frmFoundation", "frmActivewear", "frmSwimwear", "frmInfants", "frmToddlers", "frmESkirts", "frmETops", "frmEDresses", "frmEthnic", "frmEPants"
				GetPreviousStyleScreenFlag = True

		End Select

	End Function
	''' <summary>
	''' A name with no case here returns 0, because the function ends without a Return. Names from
	''' GetGarmentTypeName do not all map back: "FitGarments" (no space) gives 0.
	''' </summary>
	Friend Function GetGarmentTypeFromName(ByVal sGarmentType As String) As Integer
		'**********************************************************************************************
		' Description:  This function returns the GarmentType based on the name of the garment sent in
		'
		' Parameters: 	sGarmentType - name of garment flag
		'**********************************************************************************************
		Select Case sGarmentType

			' An empty name returns 0 explicitly, which is the same value any unmatched name gets.
			Case String.Empty : Return 0
			Case "Fit Garments" : Return GARMENT_TYPE_SLOPER
			' Three folder names map to one type; these are the CameoModule-specific names that
			' GetGarmentTypeName returns for the blouse type.
			Case "Blouses", "Shirts", "Tops" : Return GARMENT_TYPE_BLOUSE
			Case "Dresses" : Return GARMENT_TYPE_DRESS
			Case "Jackets" : Return GARMENT_TYPE_JACKET
			Case "Jumpsuits" : Return GARMENT_TYPE_JUMPSUIT
			Case "Pants" : Return GARMENT_TYPE_PANT
			Case "Sheaths" : Return GARMENT_TYPE_SHEATH
			Case "Skirts" : Return GARMENT_TYPE_SKIRT
			Case "Accessories" : Return GARMENT_TYPE_ACCESSORIES
			Case "Swimwear" : Return GARMENT_TYPE_SWIMWEAR
			Case "Infants" : Return GARMENT_TYPE_INFANT
			Case "Toddlers" : Return GARMENT_TYPE_TODDLER
			Case "Foundation" : Return GARMENT_TYPE_FOUNDATION
			Case "Activewear" : Return GARMENT_TYPE_ACTIVEWEAR
			Case "Historic" : Return GARMENT_TYPE_TODDLER
			' Returns the literal 15, while GetGarmentTypeName gives "Collections" for 15, 16, 18,
			' 19 and 20. For example, type 19 becomes "Collections" and then 15, unless a constant
			' above equals 19.
			Case "Collections" : Return 15

		End Select

	End Function
	''' <summary>
	''' Returns the plural folder-style name, the same names GetFilePathForPatterns and
	''' GetFilePathForSummaries use as the last path segment; an unmatched type falls back to
	''' "FitGarments".
	''' </summary>
	Friend Function GetGarmentTypeName(ByVal iGarmentType As Integer) As String
		'********************************************************************************************
		' Description:  This procedure will Get the Garment Type name
		'
		' Parameters: 	iGarmentType - garment type flag
		'***************************************************************************************

		Select Case iGarmentType

			Case GARMENT_TYPE_SLOPER : Return "FitGarments"
			Case GARMENT_TYPE_BLOUSE
				' For the blouse type, two modules give "Tops", one gives "Shirts" and module
				' value 4 gives "Blouses". Any other module gives an empty string rather than the
				' "FitGarments" fallback.
				Select Case udtGlobal.CameoModule

					Case CAMEO_SHIRTCOMPANY, CAMEO_KNITWEAR : Return "Tops"
					Case CAMEO_TE_SHIRT : Return "Shirts"
					Case 4 : Return "Blouses"
					Case Else : Return ""

				End Select
			Case GARMENT_TYPE_DRESS : Return "Dresses"
			Case GARMENT_TYPE_JACKET : Return "Jackets"
			Case GARMENT_TYPE_JUMPSUIT : Return "Jumpsuits"
			Case GARMENT_TYPE_PANT : Return "Pants"
			Case GARMENT_TYPE_SHEATH : Return "Sheaths"
			Case GARMENT_TYPE_SKIRT : Return "Skirts"
			Case GARMENT_TYPE_ACCESSORIES : Return "Accessories"
			Case GARMENT_TYPE_SWIMWEAR : Return "Swimwear"
			Case GARMENT_TYPE_INFANT : Return "Infants"
			Case GARMENT_TYPE_TODDLER : Return "Toddlers"
			Case GARMENT_TYPE_FOUNDATION : Return "Foundation"
			Case GARMENT_TYPE_ACTIVEWEAR : Return "Activewear"
			' Select Case takes the first matching case, so these literals match only when no
			' named constant above has the same value.
			Case 15, 16, 18, 19, 20 : Return "Collections"
			Case Else : Return "FitGarments"

		End Select

	End Function
	''' <summary>
	''' Singular display counterpart of GetGarmentTypeName, with the same blouse branching. The
	''' collection values return the caller-set gsCollection text, and 15 is not among them, so 15
	''' reaches Case Else unless a constant above equals it.
	''' </summary>
	Friend Function GetGarmentType(ByVal iGarmentType As Integer) As String
		'********************************************************************************************
		' Description:  This procedure will Get the Garment Type
		'
		' Parameters: 	iGarmentType - garment type flag
		'***************************************************************************************

		Select Case iGarmentType

			Case GARMENT_TYPE_SLOPER : Return "Fit Garment"
			Case GARMENT_TYPE_BLOUSE
				Select Case udtGlobal.CameoModule

					Case CAMEO_SHIRTCOMPANY, CAMEO_KNITWEAR : Return "Top"
					Case CAMEO_TE_SHIRT : Return "Shirt"
					Case 4 : Return "Blouse"
					Case Else : Return ""

				End Select
			Case GARMENT_TYPE_DRESS : Return "Dress"
			Case GARMENT_TYPE_JACKET : Return "Jacket"
			Case GARMENT_TYPE_JUMPSUIT : Return "Jumpsuit"
			Case GARMENT_TYPE_PANT : Return "Pants"
			Case GARMENT_TYPE_SHEATH : Return "Sheath"
			Case GARMENT_TYPE_SKIRT : Return "Skirt"
			Case GARMENT_TYPE_ACCESSORIES : Return "Accessory"
			Case GARMENT_TYPE_SWIMWEAR : Return "Swimwear"
			Case GARMENT_TYPE_INFANT : Return "Infant"
			Case GARMENT_TYPE_TODDLER : Return "Toddler"
			Case GARMENT_TYPE_FOUNDATION : Return "Foundation"
			Case GARMENT_TYPE_ACTIVEWEAR : Return "Activewear"
			Case 16, 18, 19, 20 : Return gsCollection
			Case Else : Return "Fit Garment"

		End Select

	End Function
	''' <summary>
	''' Reads giGarmentType rather than a parameter and ignores CameoModule, so the blouse type
	''' always gives "Blouse". The only fixed multi-word result is "Fit_Garment"; gsCollection is
	''' returned as is, with no space replacement.
	''' </summary>
	Friend Function GetGarmentTypeForStyleName() As String
		'********************************************************************************************
		' Description:  This procedure will Get the Garment Type to use in the style name.  
		'									It uses underscores istead of spaces.
		'***************************************************************************************

		Select Case giGarmentType

			Case GARMENT_TYPE_SLOPER : Return "Fit_Garment"
			Case GARMENT_TYPE_BLOUSE : Return "Blouse"
			Case GARMENT_TYPE_DRESS : Return "Dress"
			Case GARMENT_TYPE_JACKET : Return "Jacket"
			Case GARMENT_TYPE_JUMPSUIT : Return "Jumpsuit"
			Case GARMENT_TYPE_PANT : Return "Pants"
			Case GARMENT_TYPE_SHEATH : Return "Sheath"
			Case GARMENT_TYPE_SKIRT : Return "Skirt"
			Case GARMENT_TYPE_ACCESSORIES : Return "Accessory"
			' Includes 14, which the other mappers do not list. Because this case comes before the
			' cases below, it wins over any constant below that shares one of these values.
			Case 14, 16, 18, 19, 20 : Return gsCollection
			Case GARMENT_TYPE_SWIMWEAR : Return "Swimwear"
			Case GARMENT_TYPE_INFANT : Return "Infant"
			Case GARMENT_TYPE_FOUNDATION : Return "Foundation"
			Case GARMENT_TYPE_ACTIVEWEAR : Return "Activewear"
			Case Else : Return "Fit_Garment"

		End Select

	End Function
	Friend Function GetFormNameForCreateStyle() As String
		'********************************************************************************************
		' Description:  This will return the name of the for to use in the CreateStyle function
		'									based on the giGarmentType flag
		'***************************************************************************************
		Select Case giGarmentType

			Case GARMENT_TYPE_SLOPER : Return "frmSlopers"
			Case GARMENT_TYPE_BLOUSE
                ' Unlike the name and path mappers, an unlisted CameoModule gives "frmBlouses"
                ' here instead of an empty string.
                Select Case udtGlobal.CameoModule

                    Case CAMEO_TE_SHIRT : Return "frmShirts"
                    Case Else : Return "frmBlouses"

                End Select
            Case GARMENT_TYPE_DRESS : Return "frmDresses"
			Case GARMENT_TYPE_JACKET : Return "frmJackets"
			Case GARMENT_TYPE_JUMPSUIT : Return "frmJumpsuits"
			Case GARMENT_TYPE_PANT : Return "frmPants"
			Case GARMENT_TYPE_SHEATH : Return "frmSheaths"
			Case GARMENT_TYPE_SKIRT : Return "frmSkirts"
			Case GARMENT_TYPE_ACCESSORIES : Return "frmAccessories"
			Case GARMENT_TYPE_SWIMWEAR : Return "frmSwimwear"
			Case GARMENT_TYPE_INFANT : Return "frmInfants"
			Case GARMENT_TYPE_TODDLER : Return "frmToddlers"
			Case GARMENT_TYPE_FOUNDATION : Return "frmFoundation"
			Case GARMENT_TYPE_ACTIVEWEAR : Return "frmActivewear"
			' The collection-range values pick among three form names, and 21 appears only here.
			' 15 is not listed, so it falls to "frmSlopers" unless a constant equals it.
			Case 16, 19, 21 : Return "frmEDresses"
			Case 20 : Return "frmEthnic"
			Case 18 : Return "frmESkirts"
			Case Else : Return "frmSlopers"

		End Select

	End Function
	''' <summary>
	''' Builds gsSystemPath\Styles\Patterns\&lt;body&gt;\&lt;folder&gt;. For example, BodyType
	''' BODY_TYPE_MEN with GARMENT_TYPE_PANT gives gsSystemPath &amp; "\Styles\Patterns\Men\Pants".
	''' </summary>
	Friend Function GetFilePathForPatterns(ByVal iGarmentType As Integer) As String
		'**********************************************************************************************
		' Description:  This function sets the style path based on the iGarmentType and BodyType
		'**********************************************************************************************
		Dim sBodyType As String = ""

		' A body type other than the three listed leaves sBodyType empty, so the path gets two
		' adjacent backslashes, as in \Styles\Patterns\\Dresses.
		Select Case udtGlobal.BodyType

			Case BODY_TYPE_MEN : sBodyType = "Men"
			Case BODY_TYPE_CHILDREN : sBodyType = "Children"
			Case 0 : sBodyType = "Women"

		End Select

		Select Case iGarmentType

			Case GARMENT_TYPE_SLOPER : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\FitGarments"
			' When CameoModule is not one of the listed values, the blouse branch returns an empty
			' string rather than a path, so the caller gets no fallback folder.
			Case GARMENT_TYPE_BLOUSE
				Select Case udtGlobal.CameoModule

					Case CAMEO_SHIRTCOMPANY, CAMEO_KNITWEAR : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Tops"
					Case CAMEO_TE_SHIRT : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Shirts"
					Case 4 : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Blouses"
					Case Else : Return ""

				End Select
			Case GARMENT_TYPE_DRESS : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Dresses"
			Case GARMENT_TYPE_JACKET : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Jackets"
			Case GARMENT_TYPE_JUMPSUIT : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Jumpsuits"
			Case GARMENT_TYPE_PANT : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Pants"
			Case GARMENT_TYPE_SHEATH : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Sheaths"
			Case GARMENT_TYPE_SKIRT : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Skirts"
			Case GARMENT_TYPE_ACCESSORIES : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Accessories"
			Case GARMENT_TYPE_FOUNDATION : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Foundation"
			Case GARMENT_TYPE_ACTIVEWEAR : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Activewear"
			Case GARMENT_TYPE_SWIMWEAR : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Swimwear"
			Case GARMENT_TYPE_TODDLER : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Toddlers"
			Case GARMENT_TYPE_INFANT : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Infants"
			' These literals match only if no constant above shares the value, and 15 is not
			' listed.
			Case 16, 18, 19, 20 : Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\Collections"

		End Select

		' Reached by any type without a case above, including 15 unless a constant equals it, so
		' those types resolve to the FitGarments folder.
		Return gsSystemPath & "\Styles\Patterns\" & sBodyType & "\FitGarments"

	End Function
	''' <summary>
	''' Uses the same body-type and garment-type branching as GetFilePathForPatterns, with
	''' "Summaries" in place of "Patterns". The two case lists need to change together so that a
	''' style's pattern and summary folders stay paired.
	''' </summary>
	Friend Function GetFilePathForSummaries(ByVal iGarmentType As Integer) As String
		'**********************************************************************************************
		' Description:  This function sets the style path based on the iGarmentType and BodyType
		'**********************************************************************************************
		Dim sBodyType As String = ""

		' As in the patterns path, an unlisted body type leaves sBodyType empty and produces
		' adjacent backslashes.
		Select Case udtGlobal.BodyType

			Case BODY_TYPE_MEN : sBodyType = "Men"
			Case BODY_TYPE_CHILDREN : sBodyType = "Children"
			Case 0 : sBodyType = "Women"

		End Select

		Select Case iGarmentType

			Case GARMENT_TYPE_SLOPER : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\FitGarments"
			Case GARMENT_TYPE_BLOUSE
				Select Case udtGlobal.CameoModule

					Case CAMEO_SHIRTCOMPANY, CAMEO_KNITWEAR : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Tops"
					Case CAMEO_TE_SHIRT : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Shirts"
					Case 4 : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Blouses"
					' As in the patterns path, an unlisted CameoModule returns an empty string
					' here.
					Case Else : Return ""

				End Select
			Case GARMENT_TYPE_DRESS : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Dresses"
			Case GARMENT_TYPE_JACKET : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Jackets"
			Case GARMENT_TYPE_JUMPSUIT : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Jumpsuits"
			Case GARMENT_TYPE_PANT : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Pants"
			Case GARMENT_TYPE_SHEATH : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Sheaths"
			Case GARMENT_TYPE_SKIRT : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Skirts"
			Case GARMENT_TYPE_ACCESSORIES : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Accessories"
			Case GARMENT_TYPE_FOUNDATION : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Foundation"
			Case GARMENT_TYPE_ACTIVEWEAR : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Activewear"
			Case GARMENT_TYPE_SWIMWEAR : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Swimwear"
			Case GARMENT_TYPE_TODDLER : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Toddlers"
			Case GARMENT_TYPE_INFANT : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Infants"
			Case 16, 18, 19, 20 : Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\Collections"

		End Select

		' Types with no case above, for example BODY_TYPE_CHILDREN with 15, give gsSystemPath &
		' "\Styles\Summaries\Children\FitGarments" unless a constant equals 15.
		Return gsSystemPath & "\Styles\Summaries\" & sBodyType & "\FitGarments"

	End Function
End Module
