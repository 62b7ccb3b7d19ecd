' Fills DevExpress gallery controls with picture options for a style designer, one
' GalleryItemGroup per call, and checks the item that matches the current value stored in
' udtStyle. VELSANIALoadStyleOptions reads its options from a SQL Server Compact table. The other
' loaders build fixed item lists chosen by giGarmentType, udtStyle.ULength or udtStyle.WaistFit.
' Each loader first sets the module field sFilePath from gsCDesignerImagesPath plus the folder
' VELSANIAGetImageSubPath picks for gsCurrentNav, and AddItemToGroup then reads that field, so
' gsCurrentNav must be set before a loader runs. VELSANIAGetInitialGalleryItem turns a column name
' into the stored value used as the tag to check, and the caption helpers relabel toggle groups
' whose items act as separate switches.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.SqlServerCe
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils.Drawing

''' <summary>
''' Every routine reads the same globals, giGarmentType, gsCurrentNav, udtStyle and udtStyleText, so
''' their values at call time decide which options, pictures and checked items appear.
''' </summary>
Module modVELSANIADesignerDB

    ''' <summary>
    ''' Folder, ending in a backslash, that AddItemToGroup puts before every image name. It is
    ''' module-wide and each loader rewrites it at its start, so a loader and its AddItemToGroup
    ''' calls must run together. An AddItemToGroup call made after a different loader has run reads
    ''' that other loader's folder.
    ''' </summary>
    Dim sFilePath As String = ""

    ''' <summary>
    ''' Builds one group from every row of sTableName. Each row needs a display column named
    ''' sColumn, an image column named sColumn &amp; "Image" and a tag column named sColumn &amp;
    ''' "Tag". The image value gets a prefix chosen by garment type, gsCurrentNav and udtStyle, then
    ''' falls back to "Blank" when no matching .png exists. Afterwards the item whose tag equals the
    ''' stored udtStyle value is checked, except for the toggle groups Pleats, Yokes and Belts,
    ''' which get captions instead.
    ''' </summary>
    Friend Sub VELSANIALoadStyleOptions(GalleryCtrl As GalleryControl, sTableName As String, sGroupCaption As String, sColumn As String)

        ' The adapter opens and closes this connection itself during Fill, and the Finally block
        ' disposes it whether or not loading succeeded.
        Dim DesignerCn As SqlCeConnection = New SqlCeConnection(gsCDesignerData)
        Dim SQL_Str As String
        Dim ItemDataTable As DataTable = New DataTable
        Dim DataRow As DataRow
        ' Counts rows in step with the For Each loop. It starts at 0 and rises on every pass,
        ' skipped rows included, so Rows(iRow) is always the row the enumerator is on.
        Dim iRow As Integer = 0
        Dim sImageName As String = ""

        Try

            ' Set before any AddItemToGroup call below, because that helper builds its file paths
            ' from this field.
            sFilePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"
            Dim sOptionName As String
            Dim sTag As Integer
            Dim iVert, iHorz As Integer

            ' Every item image is drawn at 150 by 150 pixels and stretched to fill that square,
            ' whatever the size of the source file.
            iHorz = 150
            iVert = 150

            Dim ItemGroup As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()

            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.Stretch
            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iHorz, iVert)

            ' Captions are shown under each picture, which is how the toggle groups display their
            ' ON and OFF state.
            GalleryCtrl.Gallery.ShowItemText = True

            ' Pleats, Yokes and Belts are groups of independent switches, so several of their
            ' items may be checked at once. Every other caption allows one checked item per group,
            ' matching a single stored value.
            Select Case sGroupCaption
                Case "Pleats", "Yokes", "Belts"
                    GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.MultipleInGroup
                Case Else
                    GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.SingleCheckInGroup
            End Select

            ' The group is added to the gallery before any rows are read, so a failure later on
            ' leaves an empty or partly filled group on screen.
            ItemGroup.Caption = sGroupCaption
            GalleryCtrl.Gallery.Groups.Add(ItemGroup)

            ' Both names go inside square brackets, and any ] in them is doubled so the name stays
            ' inside its brackets. With gbSortAlphabet off there is no ORDER BY, so rows come in
            ' whatever order the engine returns them, and that is also the display order.
            If gbSortAlphabet Then
                SQL_Str = "SELECT * FROM [" & Replace(sTableName, "]", "]]") & "] ORDER BY [" & Replace(sColumn, "]", "]]") & "]"
            Else
                SQL_Str = "SELECT * FROM [" & Replace(sTableName, "]", "]]") & "]"
            End If

            ' Fill opens the closed connection, loads every column of the table and closes it
            ' again. A missing table raises an exception that the Catch below reports, and so does
            ' a missing column when a row is read later.
            Dim da As New SqlCeDataAdapter(SQL_Str, DesignerCn)
            da.Fill(ItemDataTable)
            Dim iRowCount = ItemDataTable.Rows.Count

            For Each DataRow In ItemDataTable.Rows

                ' Reassigns the loop variable to the row at iRow. Because iRow tracks the
                ' enumerator's position, this is the same row.
                DataRow = ItemDataTable.Rows(iRow)
                ' A row whose display value is DBNull adds no item at all, though iRow still
                ' advances.
                If Not System.DBNull.Value.Equals(DataRow.Item(sColumn)) Then

                    sImageName = ""
                    ' With Option Strict Off, the Object from the row converts to String
                    ' implicitly. A DBNull image keeps the empty name, so only the prefixes below
                    ' remain, for example "Dress" on its own, and that file then decides whether
                    ' Blank is used.
                    If Not System.DBNull.Value.Equals(DataRow.Item(sColumn & "Image")) Then
                        sImageName = DataRow.Item(sColumn & "Image")
                    End If

                    ' Prefixes the image name by garment type and by the option page in
                    ' gsCurrentNav, so one table can serve several garments with differently drawn
                    ' pictures. Example: garment type 3, gsCurrentNav "Waist Fit",
                    ' udtStyle.ULength 2 and an image value "Fitted" give "DressWaistFitted",
                    ' while ULength 0 gives "DressFitted". Combinations not listed, including
                    ' garment type 14 and any type not named, leave the name as read from the
                    ' table.
                    Select Case giGarmentType
                        Case 3
                            Select Case gsCurrentNav
                                Case "Front Darts", "Back Darts", "Number Front Torso Darts", "Number Back Torso Darts", "Number Front Waist Darts", "Number Back Waist Darts"
                                    ' ULength values other than 1 and 3 leave the name unprefixed
                                    ' here, so ULength 0 uses the table's image name directly.
                                    Select Case udtStyle.ULength
                                        Case 1
                                            sImageName = "Dress" & sImageName
                                        Case 3
                                            sImageName = "Empire" & sImageName
                                    End Select
                                ' For Waist Fit, ULength 0 gives the Dress prefix and any other
                                ' value gives DressWaist. This is the same Dress and DressWaist
                                ' split the hem sweep loader makes.
                                Case "Waist Fit"
                                    Select Case udtStyle.ULength
                                        Case 0
                                            sImageName = "Dress" & sImageName
                                        Case Else
                                            sImageName = "DressWaist" & sImageName
                                    End Select
                                ' Pleats and Bodice Length always take the Dress prefix for this
                                ' garment type, whatever ULength holds.
                                Case "Pleats", "Bodice Length"
                                    sImageName = "Dress" & sImageName
                                Case "Skirt Length"
                                    sImageName = "Skirt" & sImageName
                                Case "Collar Roll Type"
                                    ' Only neckline 12 switches to the Shawl picture set. Any
                                    ' other neckline keeps the plain name.
                                    If udtStyle.FNeckline = 12 Then sImageName = "Shawl" & sImageName
                            End Select
                        Case 5
                            Select Case gsCurrentNav
                                Case "Waist Fit"
                                    sImageName = "Dress" & sImageName
                                Case "Front Darts", "Back Darts", "Number Front Waist Darts", "Number Back Waist Darts", "Number Front Torso Darts", "Number Back Torso Darts"
                                    ' For garment type 5 the style text picks the set. "Leotard"
                                    ' uses the Leotard names and any other style uses the Jumpsuit
                                    ' names, each split again by ULength 0, 1 or 3. Any other
                                    ' ULength leaves the name as read.
                                    Select Case udtStyleText.UStyle
                                        Case "Leotard"
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageName = "LeotardWaist" & sImageName
                                                Case 3
                                                    sImageName = "LeotardEmpire" & sImageName
                                                Case 0
                                                    sImageName = "Leotard" & sImageName
                                            End Select
                                        Case Else
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageName = "JumpsuitWaist" & sImageName
                                                Case 3
                                                    sImageName = "JumpsuitEmpire" & sImageName
                                                Case 0
                                                    sImageName = "Jumpsuit" & sImageName
                                            End Select
                                    End Select

                                Case "Bodice Length"
                                    sImageName = "Jumpsuit" & sImageName
                                Case "Collar Roll Type"
                                    If udtStyle.FNeckline = 12 Then
                                        sImageName = "Shawl" & sImageName
                                    End If
                            End Select
                        Case 2, 4 'Tops
                            Select Case gsCurrentNav
                                ' Hem Shape and Hemline Treatment for types 2 and 4 use the Top
                                ' pictures. VELSANIAGetImageSubPath sends these pages to the
                                ' Hemlines folder, so that is where the Top files must be.
                                Case "Waist Fit", "Pleats", "Hem Shape", "Hemline Treatment"
                                    sImageName = "Top" & sImageName
                                Case "Collar Roll Type"
                                    If udtStyle.FNeckline = 12 Then sImageName = "Shawl" & sImageName
                                Case "Integrated Pocket"
                                    sImageName = "Top" & sImageName
                                ' Jacket Length uses Skirt pictures for these types. Example: an
                                ' image value "Long" becomes "SkirtLong" here, but on "Waist Fit"
                                ' it would become "TopLong".
                                Case "Jacket Length"
                                    sImageName = "Skirt" & sImageName
                            End Select
                        Case 15
                            Select Case gsCurrentNav
                                ' For garment type 15, Hem Sweep maps every listed upper-body or
                                ' dress style to Top pictures and "Skirt" to Skirt pictures. A
                                ' style in neither list keeps the unprefixed name.
                                Case "Hem Sweep"
                                    Select Case udtStyleText.UStyle
                                        Case "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Tie Top",
                                                "Sweatshirt", "Vest", "Dress Shirt", "Cape", "Capelet",
                                                "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Drop Waist Dress", "Empire Waist Dress", "Sundress", "Jumper", "Princess"
                                            sImageName = "Top" & sImageName
                                        Case "Skirt"
                                            sImageName = "Skirt" & sImageName
                                    End Select
                                ' Closure adds the one-piece styles to the Top list and the pant
                                ' styles to the Pant list. Unlisted styles keep the table name.
                                Case "Closure"
                                    Select Case udtStyleText.UStyle
                                        Case "Leotard", "Jumpsuit", "Playsuit", "Overalls", "Sleeper",
                                                "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Tie Top",
                                                "Sweatshirt", "Vest", "Dress Shirt", "Cape", "Capelet",
                                                "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Drop Waist Dress", "Empire Waist Dress", "Sundress", "Jumper", "Princess"
                                            sImageName = "Top" & sImageName
                                        Case "Skirt"
                                            sImageName = "Skirt" & sImageName
                                        Case "Classic Pants", "Jeans", "Panel Pants", "Briefs", "Tights", "Culottes", "Sweat Pants", "Skort"
                                            sImageName = "Pant" & sImageName
                                    End Select
                                ' Here the default is Top and only the listed pant-like styles use
                                ' Pant pictures, so no style is left without a prefix.
                                Case "Hemline Treatment"
                                    Select Case udtStyleText.UStyle
                                        Case "Jumpsuit", "Playsuit", "Overalls", "Sleeper", "Classic Pants", "Jeans", "Panel Pants", "Briefs", "Tights", "Culottes", "Sweat Pants", "Skort"
                                            sImageName = "Pant" & sImageName
                                        Case Else
                                            sImageName = "Top" & sImageName
                                    End Select
                            End Select
                        Case 13
                            Select Case gsCurrentNav
                                Case "Closure"
                                    Select Case udtStyleText.UStyle
                                        ' The style lists for garment type 13 differ from those
                                        ' for 15. For example, it uses "Pants" rather than
                                        ' "Classic Pants", so a style must be spelled as this
                                        ' branch expects to get a prefix.
                                        Case "Crawler", "Jumpsuit", "Playsuit", "Overalls", "Sleeper", "Shirt", "Tee Shirt", "Tank", "Raglan", "Kimono", "Cape", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Sundress"
                                            sImageName = "Top" & sImageName
                                        Case "Skirt"
                                            sImageName = "Skirt" & sImageName
                                        Case "Pants", "Panel Pants"
                                            sImageName = "Pant" & sImageName
                                    End Select
                                Case "Hemline Treatment"

                                    Select Case udtStyleText.UStyle
                                        Case "Jumpsuit", "Playsuit", "Overalls", "Sleeper", "Pants", "Panel Pants"
                                            sImageName = "Pant" & sImageName
                                        Case Else
                                            sImageName = "Top" & sImageName
                                    End Select
                            End Select
                        ' Bodice Style and Leg Style put the style name in front. For Leg Style,
                        ' "Bikini" and "Tankini" share the Bikini pictures.
                        Case 12 'SwimWear
                            Select Case gsCurrentNav
                                Case "Bodice Style"

                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            sImageName = "Maillot" & sImageName
                                        Case "Bikini"
                                            sImageName = "Bikini" & sImageName
                                        Case "Tankini"
                                            sImageName = "Tankini" & sImageName
                                    End Select
                                Case "Panty Styleline"
                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            ' Panty Styleline only adds a prefix for Maillot with
                                            ' ULength 1 or 3. Bikini, Tankini and other ULength
                                            ' values keep the table name.
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageName = "MaillotWaist" & sImageName
                                                Case 3
                                                    sImageName = "MaillotEmpire" & sImageName
                                            End Select

                                    End Select
                                Case "Leg Style"
                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            sImageName = "Maillot" & sImageName
                                        Case "Bikini", "Tankini"
                                            sImageName = "Bikini" & sImageName
                                    End Select

                            End Select
                        ' Garment type 14 is matched but changes nothing, giving the same result
                        ' as a type that is not listed.
                        Case 14
                    End Select

                    ' Runs after the garment step, which never handles "Collar Style", so
                    ' sImageName here is still the table value. For the listed collars the
                    ' neckline adds a prefix, while other collars and other necklines keep the
                    ' name.
                    Select Case gsCurrentNav
                        Case "Collar Style"
                            Select Case udtStyle.FNeckline
                                ' Each test compares against one exact collar name. Once a test
                                ' matches, the name carries the prefix and no later test can
                                ' match, so at most one prefix is added. Example: "CollarFlat"
                                ' with neckline 28 becomes "JeweledVeeCollarFlat".
                                Case 28 'Jewel Vee
                                    If sImageName = "CollarNone" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarBowTie" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarConvertible" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarDarted" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarFlat" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarFlounce" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarGathered" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarKnitBand" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarMandarin" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarNehru" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarPleated" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarPeterPan" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarRuffle" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarScalloped" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarShirt" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarSport" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarSquare" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarStandFall" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarWingTip" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If
                                    If sImageName = "CollarWrappedTie" Then
                                        sImageName = "JeweledVee" & sImageName
                                    End If

                                ' The VNeck list is shorter than the Jewel Vee list and includes
                                ' names that list lacks, such as CollarBinding, CollarHenley and
                                ' CollarRibbing. For example, "CollarFlat" with neckline 3 or 16
                                ' keeps its plain name.
                                Case 3, 16 'VNeck
                                    If sImageName = "CollarNone" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarBinding" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarConvertible" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarFlounce" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarHenley" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarMandarin" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarNehru" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarRibbing" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarRuffle" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarShirt" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarStandFall" Then
                                        sImageName = "VNeck" & sImageName
                                    End If
                                    If sImageName = "CollarWingTip" Then
                                        sImageName = "VNeck" & sImageName
                                    End If

                            End Select

                    End Select

                    ' The check uses the final prefixed name. If that file is absent the item
                    ' shows Blank.png instead, and if Blank.png is also absent from this folder,
                    ' AddItemToGroup adds nothing for this row.
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"

                    sOptionName = DataRow.Item(sColumn).ToString
                    ' The tag column converts to Integer implicitly under Option Strict Off. A
                    ' DBNull or non-numeric tag throws, the Catch reports it, and the rows not yet
                    ' read never reach the group.
                    sTag = DataRow.Item(sColumn & "Tag")

                    ' The tag becomes the item's Tag, which is the value the initial-selection and
                    ' caption steps below look up.
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                End If
                iRow = iRow + 1
            Next DataRow

            'Set the current image for this option
            Dim iInitialOption As Integer = VELSANIAGetInitialGalleryItem(sColumn)
            ' The stored value for sColumn, for example udtStyle.FNeckline for "FNeck", is treated
            ' as a tag and turned into a position in the group. Column names that
            ' VELSANIAGetInitialGalleryItem does not know are looked up as tag 0.
            Dim iItemLocation As Integer = GetGalleryItemIndex(ItemGroup, iInitialOption)

            ' Toggle groups ignore the position found above. Each switch's caption, and for Yokes
            ' and Belts its picture, is set from its own udtStyle flag, and no item is checked
            ' here. Pleats are relabelled only for garment types 2, 3, 4 and 8, and other types
            ' keep the table captions.
            Select Case sColumn
                Case "Pleats"
                    Select Case giGarmentType
                        Case 2, 3, 4
                            ' Tags 1 to 5 are relabelled one at a time, each from its own flag.
                            ' Each call looks up the item carrying that tag.
                            VELSANIAChangePleatCaptions(ItemGroup, 1)
                            VELSANIAChangePleatCaptions(ItemGroup, 2)
                            VELSANIAChangePleatCaptions(ItemGroup, 3)
                            VELSANIAChangePleatCaptions(ItemGroup, 4)
                            VELSANIAChangePleatCaptions(ItemGroup, 5)
                        ' Garment type 8 runs the same five calls as types 2 to 4.
                        Case 8
                            VELSANIAChangePleatCaptions(ItemGroup, 1)
                            VELSANIAChangePleatCaptions(ItemGroup, 2)
                            VELSANIAChangePleatCaptions(ItemGroup, 3)
                            VELSANIAChangePleatCaptions(ItemGroup, 4)
                            VELSANIAChangePleatCaptions(ItemGroup, 5)
                    End Select

                Case "Yokes"
                    ' Yokes uses tag 1 for the front and tag 2 for the back, and Belts uses the
                    ' same two tags. The helpers also swap the pictures, reading from the folder
                    ' for the current gsCurrentNav.
                    VELSANIAChangeYokeCaptions(ItemGroup, 1)
                    VELSANIAChangeYokeCaptions(ItemGroup, 2)
                Case "Belts"
                    VELSANIAChangeBeltsCaptions(ItemGroup, 1)
                    VELSANIAChangeBeltsCaptions(ItemGroup, 2)
                Case Else
                    ' The item is checked only when the indexer returns an item at the position
                    ' found.
                    If ItemGroup.Items(iItemLocation) IsNot Nothing Then
                        ItemGroup.Items(iItemLocation).Checked = True
                    End If

            End Select

        Catch ex As Exception
            ' The failing method's name and the exception go to GeneralError. The group may
            ' already hold some items, but none is checked.
            Dim errMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errMsg, ex)
            Exit Sub
        Finally
            ' Runs on success and on failure, including the Exit Sub in the Catch, so the table
            ' and connection are released either way.
            ItemDataTable.Dispose()
            DesignerCn.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Maps the option page in gsCurrentNav to a subfolder of the designer image folder. Two pages
    ''' also depend on giGarmentType and one on the style text. An unlisted page returns an empty
    ''' string, so callers build gsCDesignerImagesPath followed directly by a backslash. Example:
    ''' "Skirt Style" returns "Dresses" for garment types 3, 13 and 15 and "Skirts" for every other
    ''' type.
    ''' </summary>
    Friend Function VELSANIAGetImageSubPath() As String

        Dim sSubPath = ""

        Select Case gsCurrentNav
            Case "Jumpsuit Pant Leg Style", "Jumpsuit Pant Style"
                'Leg Style
                sSubPath = "Jumpsuits"
            ' The same page names serve pants and jumpsuits, and only garment type 5 reads from
            ' the Jumpsuits folder.
            Case "Pant Style", "Pant Leg Style", "Dart Style", "Skort Panel"
                'Leg Style
                Select Case giGarmentType
                    Case 5 'Jumpsuits
                        sSubPath = "Jumpsuits"
                    Case Else
                        sSubPath = "Pants"
                End Select
            Case "Front Closure", "Back Closure", "Closure"
                'Closures
                sSubPath = "Closures"
            ' Dart pages for garment type 5 split by style text: "Leotard" gets DartsLeotards and
            ' any other style gets DartsJumpsuits. This matches the Leotard and Jumpsuit prefixes
            ' VELSANIALoadStyleOptions adds for the same pages.
            Case "Front Darts", "Back Darts", "Number Front Torso Darts", "Number Back Torso Darts", "Number Front Waist Darts", "Number Back Waist Darts"
                Select Case giGarmentType
                    Case 5
                        Select Case udtStyleText.UStyle
                            Case "Leotard"
                                sSubPath = "DartsLeotards"
                            Case Else
                                sSubPath = "DartsJumpsuits"
                        End Select
                    Case Else
                        sSubPath = "Darts"
                End Select
            Case "Front Neckline", "Back Neckline"
                'Neckline
                sSubPath = "Necklines"
            ' Waist Fit shares the Hemlines folder, so that is where the Dress, DressWaist and Top
            ' names built for that page must be found.
            Case "Waist Fit", "Hemline Sweep", "Hem Sweep", "Hem Shape", "Hemline Treatment", "Wrap Shape"
                'Hems
                sSubPath = "Hemlines"
            Case "Sleeve Style", "Sleeve Length", "Sleeve Hemline Shape", "Sleeve Cuff", "Sleeve Placket"
                'Sleeve
                sSubPath = "Sleeves"

            ' All collar pages, shawl and roll pages included, share the Collars folder, so that
            ' is where the Shawl, JeweledVee and VNeck names must be found.
            Case "Collar Style", "Lapel Style", "Lapel Shape", "Collar Notch Shape"
                'Collar
                sSubPath = "Collars"
            Case "Shawl Collar Style", "Shawl Notch Shape"
                'Collar
                sSubPath = "Collars"
            Case "Collar Roll Type"
                'Collar
                sSubPath = "Collars"
            Case "Integrated Pocket"
                sSubPath = "Pockets"
            ' Pleats pages read from Components, so both the Dress-prefixed table pictures and the
            ' fixed pleat loader's pictures come from there.
            Case "Midriff Style", "Center Back Style", "Waistline", "Length", "Pleats", "Kimono/Dolman Underarm Style", "Peplum Style", "Belt Style"
                'Components
                sSubPath = "Components"
            ' Length pages share Lengths, so Skirt-prefixed Jacket Length and Skirt Length
            ' pictures and the Bodice Length pictures all come from this folder.
            Case "Jacket Length", "Sheath Length", "Pant Length", "Skirt Length", "Bodice Length"
                sSubPath = "Lengths"
            Case "Skirt Style", "Yoke Skirt", "Skirt Yoke Style", "Number of Gores", "Number of Tiers", "Number of Flounces", "Inset Hem Style", "Number of Chevrons"
                Select Case giGarmentType
                    Case 3, 13, 15
                        sSubPath = "Dresses"
                    Case Else
                        sSubPath = "Skirts"
                End Select
            Case "Yokes", "Yoke Seam", "Yoke Style"
                sSubPath = "Yokes"
            Case "Front Waist Style", "Back Waist Style", "Dress Skirt Style"
                sSubPath = "Dresses"
            Case "Facings and Lining"
                sSubPath = "Jackets"
            ' Swimwear and panty pages use different folders. Bodice Style pictures come from
            ' Swimwear, while Panty Styleline and Leg Style, which the swimwear branch also
            ' prefixes, come from Panties.
            Case "Bodice Style", "Styleline" 'Swimwear
                sSubPath = "Swimwear"
            Case "Panty Style", "Panty Styleline", "Leg Style", "Leotard Leg Style", "Panty Leg Style" 'Panties
                sSubPath = "Panties"
            Case Else
                sSubPath = ""
        End Select

        Return sSubPath

    End Function

    ''' <summary>
    ''' Reads the current udtStyle value that belongs to a gallery column, so the loaders can check
    ''' the matching item by tag. Several column names share one field: "FDarts" and "Styleline"
    ''' both read FDarts, and "FWaistDarts" reads NumFTorsoDarts.
    ''' </summary>
    Friend Function VELSANIAGetInitialGalleryItem(sColumn As String) As Integer

        ' Starts at 0, which is what every unmatched name returns, and also every garment type not
        ' listed under the length keys.
        Dim iInitialValue As Integer = 0

        Select Case sColumn
            Case "FNeck"
                iInitialValue = udtStyle.FNeckline
            Case "BNeck"
                iInitialValue = udtStyle.BNeckline
            Case "FDarts", "Styleline"
                iInitialValue = udtStyle.FDarts
            Case "BDarts"
                iInitialValue = udtStyle.BDarts
            Case "NumFWaistDarts"
                iInitialValue = udtStyle.NumFWaistDarts
            Case "NumBWaistDarts"
                iInitialValue = udtStyle.NumBWaistDarts
            Case "NumFTorsoDarts", "FWaistDarts"
                iInitialValue = udtStyle.NumFTorsoDarts
            Case "NumBTorsoDarts", "BWaistDarts"
                iInitialValue = udtStyle.NumBTorsoDarts
            Case "BodiceStyle"
                iInitialValue = udtStyle.BodiceStyle
            Case "ULength"
                iInitialValue = udtStyle.ULength
            Case "UClosure"
                iInitialValue = udtStyle.UClosure
            Case "LClosure"
                iInitialValue = udtStyle.LClosure
            Case "BClosure"
                iInitialValue = udtStyle.BClosure
            Case "Closure"
                iInitialValue = udtStyle.LClosure
            Case "PeplumStyle"
                iInitialValue = udtStyle.PeplumStyle
            Case "MidriffStyle"
                iInitialValue = udtStyle.MidriffStyle
            Case "FWaistStyle"
                iInitialValue = udtStyle.FWaistStyle
            Case "BWaistStyle"
                iInitialValue = udtStyle.BWaistStyle
            Case "DartStyle"
                iInitialValue = udtStyle.LDarts
            Case "CbStyle"
                iInitialValue = udtStyle.CbBackStyle
            Case "HemSweep", "HemlineSweep"
                iInitialValue = udtStyle.HemlineSweep
            Case "Waistline"
                iInitialValue = udtStyle.LWaist
            Case "WaistFit"
                iInitialValue = udtStyle.WaistFit
            Case "YokeSkirt", "SkirtYoke"
                iInitialValue = udtStyle.LYoke
            Case "NumTiers", "NumFlounces"
                iInitialValue = udtStyle.NumTiers
            Case "NumGores"
                iInitialValue = udtStyle.NumGores
            Case "InsetHem"
                iInitialValue = udtStyle.InsetPleats
            Case "HemShape"
                iInitialValue = udtStyle.HemShape
            ' This key contains a space, unlike the other column names, so callers must pass it
            ' spelled exactly this way. Garment types 5 and 6 read the pants hemline and all other
            ' types read the general one.
            Case "Hemline Treatment"
                Select Case giGarmentType
                    Case 5, 6
                        iInitialValue = udtStyle.PantsHemline
                    Case Else
                        iInitialValue = udtStyle.HemlineTreatment
                End Select

            Case "YokeSeam"
                iInitialValue = udtStyle.YokeSeam
            Case "YokeStyle"
                iInitialValue = udtStyle.YokeStyle
            Case "Flounce"
                iInitialValue = udtStyle.SkirtFlounce
            Case "WrapShape"
                iInitialValue = udtStyle.SkirtWrapShape
            Case "LeotardLegStyle", "LegStyle"
                iInitialValue = udtStyle.LeotardLegStyle
            Case "PantyStyle"
                iInitialValue = udtStyle.PantyStyle
            ' PantyStyleline reads LDarts, the same field that DartStyle reads.
            Case "PantyStyleline"
                iInitialValue = udtStyle.LDarts
            Case "PantStyle", "SkirtStyle"
                iInitialValue = udtStyle.LStyle
            Case "PantLegStyle"
                iInitialValue = udtStyle.PantLegStyle
            ' SkortPanel always starts on tag 0, whatever udtStyle holds.
            Case "SkortPanel"
                iInitialValue = 0

            Case "IntegratedPocket"
                iInitialValue = udtStyle.LPocket

            ' The length field depends on garment type: 2 and 4 use SheathLenOption, 3 and 8 use
            ' SkirtLenOption, and 5 and 6 use PantLenOption. Any other type keeps 0.
            Case "Length", "PantLength", "SkirtLength", "TopLength", "JacketLength"
                Select Case giGarmentType
                    Case 2, 4
                        iInitialValue = udtStyle.SheathLenOption
                    Case 3, 8
                        iInitialValue = udtStyle.SkirtLenOption
                    Case 5, 6
                        iInitialValue = udtStyle.PantLenOption
                End Select

            Case "SleeveStyle"
                iInitialValue = udtStyle.SleeveStyle
            Case "SleeveSeam"
                iInitialValue = udtStyle.SleeveSeam
            Case "SleeveHemShape"
                iInitialValue = udtStyle.SleeveHemShape
            Case "SleeveCuff"
                iInitialValue = udtStyle.SleeveCuff
            Case "SleeveRaglan"
                iInitialValue = udtStyle.RaglanStyle
            Case "SleevePlacket"
                iInitialValue = udtStyle.SleevePlacket
            Case "SleeveLenOption"
                iInitialValue = udtStyle.SleeveLenOption
            Case "CollarStyle"
                iInitialValue = udtStyle.CollarStyle
            Case "CollarStyleline"
                iInitialValue = udtStyle.CollarStyleLine
            Case "CollarShawlType"
                iInitialValue = udtStyle.ShawlType
            Case "CollarShawlNotch", "CollarNotchShape"
                iInitialValue = udtStyle.NotchShape
            Case "CollarRollType"
                iInitialValue = udtStyle.CollarRollType
            Case "CollarLapelStyle"
                iInitialValue = udtStyle.LapelStyle
            Case "CollarLapelShape"
                iInitialValue = udtStyle.LapelShape
            Case "Linings"
                iInitialValue = udtStyle.Lining

            Case Else
                'Not found
        End Select

        Return iInitialValue

    End Function

    ''' <summary>
    ''' Replaces the picture of the item carrying iItemTag. sImageName must include its extension
    ''' because nothing is appended, and the folder again comes from gsCurrentNav. A missing file
    ''' leaves the current picture in place.
    ''' </summary>
    Friend Sub VELSANIAChangeGroupImages(GalleryGrp As GalleryItemGroup, sImageName As String, iItemTag As Integer)

        Dim imgProcess As System.Drawing.Image
        Dim sImagePath As String
        Dim iGalleryItemIndex As Integer

        sImagePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"
        iGalleryItemIndex = GetGalleryItemIndex(GalleryGrp, iItemTag)

        'Set Image
        If File.Exists(sImagePath & sImageName) Then
            ' Image.FromFile keeps the file open for as long as the image lives, so the replaced
            ' image is disposed below to release its file.
            imgProcess = Image.FromFile(Path.GetFullPath(sImagePath & sImageName))
            If File.Exists(sImagePath & sImageName) Then
                ' The old image is read first and disposed only after the new one is assigned, so
                ' the item never refers to a disposed image.
                Dim imgOld As System.Drawing.Image = GalleryGrp.Items(iGalleryItemIndex).ImageOptions.Image
                GalleryGrp.Items(iGalleryItemIndex).ImageOptions.Image = imgProcess
                If imgOld IsNot Nothing Then imgOld.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Relabels one pleat switch, tags 1 to 5, as ON or OFF from udtStyle, leaving the pictures as
    ''' loaded. A tag outside 1 to 5 changes nothing, though the position is still looked up first.
    ''' </summary>
    Friend Sub VELSANIAChangePleatCaptions(GalleryGrp As GalleryItemGroup, iItemTag As Integer)

        Dim iGalleryItemIndex As Integer

        iGalleryItemIndex = GetGalleryItemIndex(GalleryGrp, iItemTag)

        Select Case iItemTag
            Case 1
                If udtStyle.CFBoxPleat = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Center Front ON"
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Center Front OFF"
                End If
            Case 2
                ' Center Back and Back Kick exclude each other on screen, because each shows ON
                ' only when its own flag is set and the other is clear. Example: CbBoxPleat True
                ' with BKickPleat True shows both as OFF, while CbBoxPleat True with BKickPleat
                ' False shows Center Back ON and Back Kick OFF.
                If udtStyle.CbBoxPleat = True And udtStyle.BKickPleat = False Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Center Back ON"
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Center Back OFF"
                End If
            Case 3
                If udtStyle.SsBoxPleat = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Sideseam ON"
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Sideseam OFF"
                End If
            Case 4
                If udtStyle.FKickPleat = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Front Kick Pleat ON"
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Front Kick Pleat OFF"
                End If
            Case 5
                If udtStyle.BKickPleat = True And udtStyle.CbBoxPleat = False Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Back Kick Pleat ON"
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Back Kick Pleat OFF"
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Sets the caption and picture of the front yoke switch (tag 1) or back yoke switch (tag 2)
    ''' from udtStyle.FYoke or BYoke. The file names carry .png because VELSANIAChangeGroupImages
    ''' appends nothing.
    ''' </summary>
    Friend Sub VELSANIAChangeYokeCaptions(GalleryGrp As GalleryItemGroup, iItemTag As Integer)

        Dim iGalleryItemIndex As Integer
        Dim sImageName As String

        iGalleryItemIndex = GetGalleryItemIndex(GalleryGrp, iItemTag)

        Select Case iItemTag
            Case 1
                If udtStyle.FYoke = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Front Yoke ON"
                    sImageName = "YokeArmscyeStraight.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Front Yoke OFF"
                    sImageName = "YokeFrontOff.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                End If
            Case 2
                If udtStyle.BYoke = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Back Yoke ON"
                    sImageName = "YokeArmscyeStraightBack.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Back Yoke OFF"
                    sImageName = "YokeBackOff.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Follows the yoke helper's pattern for udtStyle.BeltedFront and BeltedBack. The front OFF
    ''' state uses PeplumStraight.png, so that file must exist in the current folder for the picture
    ''' to change.
    ''' </summary>
    Friend Sub VELSANIAChangeBeltsCaptions(GalleryGrp As GalleryItemGroup, iItemTag As Integer)

        Dim iGalleryItemIndex As Integer
        Dim sImageName As String

        iGalleryItemIndex = GetGalleryItemIndex(GalleryGrp, iItemTag)

        Select Case iItemTag
            Case 1
                If udtStyle.BeltedFront = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Front Belt ON"
                    sImageName = "FrontBeltOn.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Front Belt OFF"
                    sImageName = "PeplumStraight.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                End If
            Case 2
                If udtStyle.BeltedBack = True Then
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Back Belt ON"
                    sImageName = "BackBeltOn.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                Else
                    GalleryGrp.Items(iGalleryItemIndex).Caption = "Back Belt OFF"
                    sImageName = "BackBeltOff.png"
                    VELSANIAChangeGroupImages(GalleryGrp, sImageName, iItemTag)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Builds a fixed single-check group titled Jumpsuit Pant Style whose items depend on
    ''' udtStyle.ULength. ULength 3 gives Classic and Gathered (tags 1 and 3), 1 or 2 gives Classic,
    ''' Princess and Culottes (tags 1, 2 and 4), and any other value gives Classic and Culottes
    ''' (tags 1 and 4).
    ''' </summary>
    Friend Sub VELSANIALoadJumpsuitPantStyles(GalleryCtrl As GalleryControl, sColumn As String)

        Dim sImageName, sOptionName As String
        Dim sTag As Integer
        Dim iVert, iHorz As Integer
        Dim iInitialGalleryItem As Integer
        Dim iGalleryItemIndex As Integer

        Dim sJTopCaption = "Jumpsuit Pant Style"

        Try

            ' Set here for the AddItemToGroup calls below.
            sFilePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"

            iHorz = 150
            iVert = 150

            Dim ItemGroup As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()

            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.Stretch
            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iHorz, iVert)

            GalleryCtrl.Gallery.ShowItemText = True

            GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.SingleCheckInGroup

            ItemGroup.Caption = sJTopCaption
            GalleryCtrl.Gallery.Groups.Add(ItemGroup)

            Select Case udtStyle.ULength
                Case 3
                    ' With ULength 3 the Classic option shows the PantsEmpire picture but still
                    ' carries tag 1.
                    sImageName = "PantsEmpire"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Classic"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "PantsGathered"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Gathered"
                    sTag = 3
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                Case 1, 2
                    sImageName = "PantsClassic"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Classic"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "PantsGored"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Princess"
                    sTag = 2
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "PantsCulottes"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Culottes"
                    sTag = 4
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                Case Else
                    sImageName = "PantsClassic"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Classic"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "PantsCulottes"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Culottes"
                    sTag = 4
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

            End Select


            'Set the current image for this option
            iInitialGalleryItem = VELSANIAGetInitialGalleryItem(sColumn)
            iGalleryItemIndex = GetGalleryItemIndex(ItemGroup, iInitialGalleryItem)

            ' There is no guard here, unlike VELSANIALoadStyleOptions. The stored value has to equal
            ' one of the tags added above for an item to be found and checked.
            ItemGroup.Items(iGalleryItemIndex).Checked = True

        Catch ex As Exception
            ' The error goes to GeneralError as in the other loaders. This method has no Finally
            ' because it owns no database objects.
            Dim errMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errMsg, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Builds a two-item group of torso dart counts. Only "FWaistDarts" and "BWaistDarts" are
    ''' handled: they pick front or back pictures and read NumFTorsoDarts or NumBTorsoDarts through
    ''' VELSANIAGetInitialGalleryItem. Any other column leaves the caption empty and adds no items.
    ''' </summary>
    Friend Sub VELSANIALoadFitGarmentDartOptions(GalleryCtrl As GalleryControl, sColumn As String)

        Dim sImageName, sOptionName As String
        Dim sTag As Integer
        Dim iVert, iHorz As Integer
        Dim iInitialGalleryItem As Integer
        Dim iGalleryItemIndex As Integer
        Dim sDartCaption As String = ""

        Try
            Select Case sColumn
                Case "FWaistDarts"
                    sDartCaption = "Number Front Torso Darts"
                Case "BWaistDarts"
                    sDartCaption = "Number Back Torso Darts"
            End Select

            ' The folder comes from gsCurrentNav, not from sColumn, so the caller's current page
            ' must map to the folder holding the FTorsoDarts and BTorsoDarts files. For garment
            ' types other than 5, the torso dart pages map to Darts.
            sFilePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"

            iHorz = 150
            iVert = 150

            Dim ItemGroup As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()

            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.Stretch
            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iHorz, iVert)

            GalleryCtrl.Gallery.ShowItemText = True

            GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.SingleCheckInGroup

            ItemGroup.Caption = sDartCaption
            GalleryCtrl.Gallery.Groups.Add(ItemGroup)

            ' Tags 1 and 2 equal the number of darts, so the stored count is used directly as the
            ' tag to check.
            Select Case sDartCaption
                Case "Number Front Torso Darts"
                    sImageName = "FTorsoDarts1"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "One Dart"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "FTorsoDarts2"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Two Darts"
                    sTag = 2
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                Case "Number Back Torso Darts"
                    sImageName = "BTorsoDarts1"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "One Dart"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "BTorsoDarts2"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Two Darts"
                    sTag = 2
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

            End Select


            'Set the current image for this option
            iInitialGalleryItem = VELSANIAGetInitialGalleryItem(sColumn)
            ' A stored count of 0, or any count above 2, matches no item's tag.
            iGalleryItemIndex = GetGalleryItemIndex(ItemGroup, iInitialGalleryItem)

            ItemGroup.Items(iGalleryItemIndex).Checked = True

        Catch ex As Exception
            Dim errMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errMsg, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Tags follow the ULength values VELSANIALoadStyleOptions branches on (0, 1 and 3), and the dress
    ''' adds 4. Garment types other than 3 and 5 get an empty group.
    ''' </summary>
    Friend Sub VELSANIALoadBodiceLengthStyleOptions(GalleryCtrl As GalleryControl, sColumn As String)

        Dim sImageName, sOptionName As String
        Dim sTag As Integer
        Dim iVert, iHorz As Integer
        Dim iInitialGalleryItem As Integer
        Dim iGalleryItemIndex As Integer

        Dim sLengthCaption As String = "Bodice Length"

        Try

            ' Must be set before the items below are added, since AddItemToGroup reads it.
            sFilePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"

            iHorz = 150
            iVert = 150

            Dim ItemGroup As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()

            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.Stretch
            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iHorz, iVert)

            GalleryCtrl.Gallery.ShowItemText = True

            GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.SingleCheckInGroup

            ItemGroup.Caption = sLengthCaption
            GalleryCtrl.Gallery.Groups.Add(ItemGroup)

            ' Items appear in the order they are added, so the list for garment type 3 shows the
            ' tag 0 option, Dress Length, last, while the list for type 5 shows No Waistline (tag
            ' 0) first.
            Select Case giGarmentType
                Case 3
                    sImageName = "DressWaistLength"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Waist Length"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "DressEmpireLength"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Empire Length"
                    sTag = 3
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "DressDropLength"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Drop Length"
                    sTag = 4
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "DressNoWaistline"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Dress Length"
                    sTag = 0
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                Case 5
                    sImageName = "JumpsuitNoWaistline"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "No Waistline"
                    sTag = 0
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "JumpsuitWaistLength"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Waist Length"
                    sTag = 1
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    sImageName = "JumpsuitEmpireLength"
                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                    sOptionName = "Empire Length"
                    sTag = 3
                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
            End Select

            'Set the current image for this option
            iInitialGalleryItem = VELSANIAGetInitialGalleryItem(sColumn)
            ' udtStyle.ULength is read only when the caller passes "ULength" as sColumn. Any other
            ' column name reads another field.
            iGalleryItemIndex = GetGalleryItemIndex(ItemGroup, iInitialGalleryItem)

            ItemGroup.Items(iGalleryItemIndex).Checked = True

        Catch ex As Exception
            Dim errMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errMsg, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Builds Straight, Flared and Tapered options (tags 1 to 3) for garment type 3, and Straight
    ''' and Flared (tags 1 and 2) for types 2 and 4. Other types get an empty group.
    ''' udtStyle.WaistFit 2 selects the Unfitted pictures and any other value the Fitted ones, and
    ''' for type 3 a ULength of 0 drops the Waist part of the name.
    ''' </summary>
    Friend Sub VELSANIALoadHemlineSweepStyleOptions(GalleryCtrl As GalleryControl, sColumn As String)

        Dim sImageName, sOptionName As String
        Dim sTag As Integer
        Dim iVert, iHorz As Integer
        Dim iInitialGalleryItem As Integer
        Dim iGalleryItemIndex As Integer

        Dim sSweepCaption As String = "Hemline Sweep"

        Try

            sFilePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"

            iHorz = 150
            iVert = 150

            Dim ItemGroup As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()

            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.Stretch
            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iHorz, iVert)

            GalleryCtrl.Gallery.ShowItemText = True

            GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.SingleCheckInGroup

            ItemGroup.Caption = sSweepCaption
            GalleryCtrl.Gallery.Groups.Add(ItemGroup)

            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.WaistFit
                        Case 2
                            ' Example: WaistFit 2 with ULength 0 gives DressUnfittedStraight,
                            ' DressUnfittedFlared and DressUnfittedTapered. WaistFit 2 with
                            ' ULength 1 gives the DressWaistUnfitted names instead.
                            Select Case udtStyle.ULength
                                Case 0
                                    sImageName = "DressUnfittedStraight"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Straight"
                                    sTag = 1
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressUnfittedFlared"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Flared"
                                    sTag = 2
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressUnfittedTapered"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Tapered"
                                    sTag = 3
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                                Case Else
                                    sImageName = "DressWaistUnfittedStraight"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Straight"
                                    sTag = 1
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressWaistUnfittedFlared"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Flared"
                                    sTag = 2
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressWaistUnfittedTapered"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Tapered"
                                    sTag = 3
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                            End Select

                        ' Any WaistFit other than 2, including 0, uses the Fitted pictures. For
                        ' example, WaistFit 1 with ULength 3 gives DressWaistFittedStraight for
                        ' tag 1.
                        Case Else
                            Select Case udtStyle.ULength
                                Case 0
                                    sImageName = "DressFittedStraight"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Straight"
                                    sTag = 1
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressFittedFlared"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Flared"
                                    sTag = 2
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressFittedTapered"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Tapered"
                                    sTag = 3
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                                Case Else
                                    sImageName = "DressWaistFittedStraight"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Straight"
                                    sTag = 1
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressWaistFittedFlared"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Flared"
                                    sTag = 2
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                                    sImageName = "DressWaistFittedTapered"
                                    If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                                    sOptionName = "Tapered"
                                    sTag = 3
                                    AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            End Select

                    End Select
                ' Types 2 and 4 ignore ULength and offer no Tapered option, so a stored value of 3
                ' matches no item here.
                Case 2, 4
                    Select Case udtStyle.WaistFit
                        Case 2
                            sImageName = "TopUnfittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "TopUnfittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                        Case Else
                            sImageName = "TopFittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "TopFittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    End Select

            End Select

            'Set the current image for this option
            iInitialGalleryItem = VELSANIAGetInitialGalleryItem(sColumn)
            ' VELSANIAGetInitialGalleryItem reads udtStyle.HemlineSweep only when sColumn is
            ' "HemSweep" or "HemlineSweep".
            iGalleryItemIndex = GetGalleryItemIndex(ItemGroup, iInitialGalleryItem)

            ItemGroup.Items(iGalleryItemIndex).Checked = True


        Catch ex As Exception
            Dim errMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errMsg, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Same layout as the hem sweep loader, but this is a single-check group, unlike the
    ''' multi-check "Pleats" group built by VELSANIALoadStyleOptions. Tags run 1 to 3, and tops only have
    ''' 1 and 2. Garment types other than 2, 3, 4 and 7 get an empty group.
    ''' </summary>
    Friend Sub VELSANIALoadPleatStyleOptions(GalleryCtrl As GalleryControl, sColumn As String)

        Dim sImageName, sOptionName As String
        Dim sTag As Integer
        Dim iVert, iHorz As Integer
        Dim iInitialGalleryItem As Integer
        Dim iGalleryItemIndex As Integer

        Dim sSweepCaption As String = "Pleats"

        Try

            ' The Pleats page maps to the Components folder, so every picture name below is looked
            ' up there.
            sFilePath = gsCDesignerImagesPath & VELSANIAGetImageSubPath() & "\"

            iHorz = 150
            iVert = 150

            Dim ItemGroup As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()

            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.Stretch
            GalleryCtrl.Gallery.ImageSize = New System.Drawing.Size(iHorz, iVert)

            GalleryCtrl.Gallery.ShowItemText = True

            GalleryCtrl.Gallery.ItemCheckMode = ItemCheckMode.SingleCheckInGroup

            ItemGroup.Caption = sSweepCaption

            GalleryCtrl.Gallery.Groups.Add(ItemGroup)

            ' With WaistFit 2, garment type 3 adds three items that all use the single Dress
            ' picture, so only their captions tell them apart. Every other branch gives each
            ' option its own picture.
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.WaistFit
                        Case 2
                            sImageName = "Dress"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "Dress"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "Dress"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Tapered"
                            sTag = 3
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                        Case Else
                            sImageName = "DressFittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "DressFittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "DressFittedTapered"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Tapered"
                            sTag = 3
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                    End Select
                ' Garment type 7 uses Sheath pictures with the same Fitted and Unfitted split and
                ' the same three tags.
                Case 7
                    Select Case udtStyle.WaistFit
                        Case 2
                            sImageName = "SheathUnfittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "SheathUnfittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "SheathUnfittedTapered"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Tapered"
                            sTag = 3
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                        Case Else
                            sImageName = "SheathFittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "SheathFittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                            sImageName = "SheathFittedTapered"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Tapered"
                            sTag = 3
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                    End Select

                ' As in the hem sweep loader, types 2 and 4 offer only tags 1 and 2.
                Case 2, 4
                    Select Case udtStyle.WaistFit
                        Case 2
                            sImageName = "TopUnfittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                            sImageName = "TopUnfittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)

                        Case Else
                            sImageName = "TopFittedStraight"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Straight"
                            sTag = 1
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                            sImageName = "TopFittedFlared"
                            If Not File.Exists(sFilePath & sImageName & ".png") Then sImageName = "Blank"
                            sOptionName = "Flared"
                            sTag = 2
                            AddItemToGroup(ItemGroup, sImageName, sOptionName, sTag)
                    End Select
            End Select

            'Set the current image for this option
            iInitialGalleryItem = VELSANIAGetInitialGalleryItem(sColumn)
            iGalleryItemIndex = GetGalleryItemIndex(ItemGroup, iInitialGalleryItem)

            ItemGroup.Items(iGalleryItemIndex).Checked = True

        Catch ex As Exception
            Dim errMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errMsg, ex)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Adds one item to GalleryGrp with the picture sFilePath &amp; sImageName &amp; ".png", the
    ''' caption sImageTitle and the Tag iTag. sFilePath must already have been set by the calling
    ''' loader. When the file is absent nothing is added, so a missing Blank.png leaves the group
    ''' with fewer items than options.
    ''' </summary>
    Private Sub AddItemToGroup(GalleryGrp As GalleryItemGroup, sImageName As String, sImageTitle As String, iTag As Integer)

        ' Passed as the item's description, so items carry no description text.
        Dim Impression As String = ""
        Dim galItemMA As DevExpress.XtraBars.Ribbon.GalleryItem
        Dim imgProcess As System.Drawing.Image

        'Set Image
        If File.Exists(sFilePath & sImageName & ".png") Then
            ' Path.GetFullPath resolves a relative image folder against the current directory
            ' before loading, and the file stays open while this image is in use.
            imgProcess = Image.FromFile(Path.GetFullPath(sFilePath & sImageName & ".png"))
            galItemMA = New DevExpress.XtraBars.Ribbon.GalleryItem(imgProcess, sImageTitle, Impression)
            galItemMA.Tag = iTag
            GalleryGrp.Items.Add(New DevExpress.XtraBars.Ribbon.GalleryItem(galItemMA))
        End If

    End Sub

End Module
