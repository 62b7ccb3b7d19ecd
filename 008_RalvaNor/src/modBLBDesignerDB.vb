' Fills DevExpress gallery controls with picture options for one garment style setting, then
' checks the option that matches the current style. The database loader reads a SQL Server Compact
' table in which each row supplies a caption column, a matching Image column and a Tag column; the
' other loaders build their captions and tags in code. Every loader first stores the picture
' folder in the module field sFilePath, built from gsWDesignerImagesPath plus the subfolder
' BLBGetImageSubPath picks for gsCurrentNav. AddItemToGroup reads that field, so it only works
' after a loader has set it. Picture names are adjusted from giGarmentType, gsCurrentNav and the
' global udtStyle and udtStyleText values, and a name with no .png file becomes Blank.
' BLBGetInitialGalleryItem turns the column name into the stored style value, and that value is
' matched against item tags to choose the checked item.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Imports System.Data
Imports System.Data.SqlServerCe
Imports System.IO

Imports CADEngineCameo.NET

Module modBLBDesignerDB

    ''' <summary>
    ''' Picture folder with a trailing backslash, shared by the loaders and AddItemToGroup. Each
    ''' loader overwrites it at its start with the folder for the current gsCurrentNav, and
    ''' AddItemToGroup appends the image name and .png to it, so items come from the folder chosen
    ''' by the most recent loader call. BLBChangeGroupImages builds its own path in a local variable
    ''' and does not touch this field.
    ''' </summary>
    Dim sFilePath As String = ""

    ''' <summary>
    ''' Builds one gallery group from a database table. sTableName names the table and sColumn the
    ''' caption column; the same name with Image and Tag appended names the picture and tag columns.
    ''' For example, sColumn FNeck reads FNeck, FNeckImage and FNeckTag from each row. sGroupCaption
    ''' becomes the group caption and also decides whether several items may be checked. The
    ''' connection and table are disposed in Finally whether or not the load succeeds.
    ''' </summary>
    Friend Sub BLBLoadStyleOptions(ByVal GalleryCtrl As GalleryControl, ByVal sTableName As String, ByVal sGroupCaption As String, ByVal sColumn As String)
        ' gsVDesignerData is used as the connection string. The connection is not opened here; the
        ' data adapter opens it for Fill and closes it again, and Finally disposes it.
        Dim vDBConnection As New SqlCeConnection(gsVDesignerData)
        Dim vSelectCmd As String
        Dim vDT As New DataTable
        Dim vDR As DataRow
        ' Row position kept alongside the For Each loop so the loop body can also index vDT.Rows
        ' by number.
        Dim vItemIndex As Integer = 0
        Dim iItemIndex As Integer
        Dim sImageFileName As String = ""

        Try

            ' Must be set before any AddItemToGroup call, since that method reads sFilePath. When
            ' gsCurrentNav has no subfolder mapping, BLBGetImageSubPath returns an empty string
            ' and the path becomes the images root plus a backslash.
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            Dim sDisplay As String
            Dim iTag As Integer
            Dim ImageCount As Integer
            Dim iHeight, iWidth As Integer

            ' The same 150 by 150 picture cell is used by every loader in this module, so
            ' galleries built by different loaders line up in size.
            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            ' if Pleats, Yokes or Belts, allow users to check multiple options, 
            ' otherwise allow them to check only one option
            Select Case sGroupCaption
                ' The caption must equal one of these three strings exactly to allow multiple
                ' checks; any other caption, including an empty one, gets single-check behaviour.
                Case "Pleats", "Yokes", "Belts"
                    GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.MultipleInGroup
                Case Else
                    GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            End Select
            ' The group is captioned and then appended to the control's groups. Nothing here
            ' clears groups already on the control, so calling a loader twice on one control adds
            ' a second group.
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            ' define SQL select command based on gbSortAlphabet customer library option
            If gbSortAlphabet Then
                ' Table and column names go inside square brackets with any closing bracket
                ' doubled, so a name such as My]Table becomes [My]]Table] and stays one
                ' identifier. With gbSortAlphabet off there is no ORDER BY, and the gallery shows
                ' the rows in whatever order the table returns them.
                vSelectCmd = "SELECT * FROM [" & Replace(sTableName, "]", "]]") & "] ORDER BY [" & Replace(sColumn, "]", "]]") & "]"
            Else
                vSelectCmd = "SELECT * FROM [" & Replace(sTableName, "]", "]]") & "]"
            End If

            Dim vSqlDA As New SqlCeDataAdapter(vSelectCmd, vDBConnection)
            ' Fill loads every column of every row into vDT. The caption, Image and Tag columns
            ' must exist, or the lookups by name below throw and the outer Catch reports the
            ' error.
            vSqlDA.Fill(vDT)

            ImageCount = vDT.Rows.Count
            ' vItemIndex advances once per row, outside the null test, so vDT.Rows(vItemIndex) is
            ' always the same row as the loop variable, even after a row is skipped.
            For Each vDR In vDT.Rows ' iterate one record at a time
                vDR = vDT.Rows(vItemIndex)
                ' Rows whose caption column is null are skipped and get no gallery item.
                If Not IsDBNull(vDR(sColumn)) Then

                    ' A null image column leaves an empty base name. The prefix rules below may
                    ' still extend it, and if the result has no .png file it becomes Blank.
                    If Not IsDBNull(vDR(sColumn & "Image")) Then
                        sImageFileName = vDR(sColumn & "Image")
                    Else
                        sImageFileName = ""
                    End If

                    ' special cases for group image names
                    Select Case giGarmentType
                        ' Name rewrites depend first on giGarmentType, then on gsCurrentNav, then
                        ' on fields of udtStyle or udtStyleText. Most rules put a prefix before
                        ' the stored name, so a stored name N becomes, for example, PantN and the
                        ' file read is PantN.png. Garment types with no Case here keep the stored
                        ' name unchanged.
                        Case 1 ' Fitting Shell

                            ' For this garment type only the Waist Fit page is rewritten. With
                            ' UStyle Fitting Pants a stored name N becomes PantN; any other UStyle
                            ' leaves N as stored.
                            Select Case gsCurrentNav
                                Case ("Waist Fit")
                                    Select Case udtStyleText.UStyle
                                        Case "Fitting Leotard"
                                            sImageFileName = "Leotard" & sImageFileName
                                        Case "Fitting Pants"
                                            sImageFileName = "Pant" & sImageFileName
                                        Case "Fitting Top"
                                            sImageFileName = "Top" & sImageFileName
                                    End Select
                            End Select

                        Case 11 ' Activewear
                            ' Type 11 runs two Select Case blocks on gsCurrentNav, one after the
                            ' other. The pages in the first block do not include Collar Style, so
                            ' for collars only the second block changes the name.
                            Select Case gsCurrentNav
                                Case "Integrated Pocket"
                                    sImageFileName = "Top" & sImageFileName

                                Case "Hemline Treatment"
                                    Select Case udtStyleText.UStyle
                                        Case "Bodysuit"
                                            sImageFileName = "Pant" & sImageFileName
                                        Case Else
                                            sImageFileName = "Top" & sImageFileName
                                    End Select

                                Case "Pant Style"
                                    ' Only ULength 3 adds the Empire prefix on the Pant Style
                                    ' page; any other value leaves the name as stored.
                                    Select Case udtStyle.ULength
                                        Case 3 ' empire
                                            sImageFileName = "Empire" & sImageFileName
                                    End Select
                                Case "Skirt Style"
                                    Select Case udtStyle.ULength
                                        Case 1 ' waist
                                            sImageFileName = "Waist" & sImageFileName
                                        Case 3 ' empire
                                            sImageFileName = "Empire" & sImageFileName
                                    End Select
                                Case "Skirt Length", "Length"   ' skirt
                                    sImageFileName = "Skirt" & sImageFileName

                                Case "Waist Fit"
                                    ' This is the one rule that appends instead of prefixing: with
                                    ' HemlineSweep 2 a stored name N becomes NFlared. The value 2
                                    ' is also the Flared tag that BLBLoadHemlineSweepStyleOptions
                                    ' gives its second item.
                                    Select Case udtStyle.HemlineSweep
                                        Case 2 ' flared
                                            sImageFileName &= "Flared"
                                    End Select
                                Case "Front Darts", "Back Darts"
                                    ' Dart pictures depend on both the style and the waist
                                    ' position. Worked example: UStyle Bodysuit with ULength 3
                                    ' turns N into JumpsuitEmpireN, and ULength 0 gives JumpsuitN.
                                    ' For styles other than Bodysuit and Leotard, ULength 0 adds
                                    ' nothing. For every style, a ULength other than 0, 1 or 3
                                    ' adds nothing.
                                    Select Case udtStyleText.UStyle
                                        Case "Bodysuit"
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageFileName = "JumpsuitWaist" & sImageFileName
                                                Case 3
                                                    sImageFileName = "JumpsuitEmpire" & sImageFileName
                                                Case 0
                                                    sImageFileName = "Jumpsuit" & sImageFileName
                                            End Select
                                        Case "Leotard"
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageFileName = "LeotardWaist" & sImageFileName
                                                Case 3
                                                    sImageFileName = "LeotardEmpire" & sImageFileName
                                                Case 0
                                                    sImageFileName = "Leotard" & sImageFileName
                                            End Select
                                        Case Else
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageFileName = "Waist" & sImageFileName
                                                Case 3
                                                    sImageFileName = "Empire" & sImageFileName
                                            End Select
                                    End Select

                            End Select

                            ' Second pass for type 11. It only acts on the Collar Style page and
                            ' is keyed on the front neckline.
                            Select Case gsCurrentNav
                                Case "Collar Style"
                                    Select Case udtStyle.FNeckline
                                        Case 28 ' jeweled vee
                                            ' Each test compares the whole current name, so at
                                            ' most one prefix is added: once CollarNone has become
                                            ' JeweledVeeCollarNone, no later test matches. A
                                            ' collar name not in this list keeps its stored form;
                                            ' for example, CollarBinding stays unchanged under
                                            ' FNeckline 28.
                                            If sImageFileName = "CollarNone" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarBowTie" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarConvertible" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarDarted" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarFlat" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarFlounce" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarGathered" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarKnitBand" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarMandarin" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarNehru" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarPleated" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarPeterPan" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarRuffle" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarScalloped" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarShirt" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarSport" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarSquare" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarStandFall" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarWingTip" Then sImageFileName = "JeweledVee" & sImageFileName
                                            If sImageFileName = "CollarWrappedTie" Then sImageFileName = "JeweledVee" & sImageFileName
                                        Case 3, 16 'v-neck, wide v-neck
                                            ' FNeckline values 3 and 16 share one list. For
                                            ' example, CollarHenley becomes VNeckCollarHenley,
                                            ' while CollarPeterPan is not in this list and stays
                                            ' as stored.
                                            If sImageFileName = "CollarNone" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarBinding" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarConvertible" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarFlounce" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarHenley" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarMandarin" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarNehru" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarRibbing" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarRuffle" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarShirt" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarStandFall" Then sImageFileName = "VNeck" & sImageFileName
                                            If sImageFileName = "CollarWingTip" Then sImageFileName = "VNeck" & sImageFileName
                                    End Select
                            End Select

                        ' Types 9 and 7 have empty Case bodies, so their names are used as stored.
                        ' A Visual Basic Case never runs on into the next one, so type 7 does not
                        ' reach the type 10 rules.
                        Case 9 ' fitting shell
                        Case 7 ' sleepwear
                        Case 10 ' foundation
                            Select Case gsCurrentNav
                                ' For type 10, the Styleline and Leg Style pictures are grouped by
                                ' UStyle. For example, Teddy turns N into TeddyN on the Styleline
                                ' page, while on Leg Style only Body Shaper adds a prefix.
                                Case "Styleline"
                                    Select Case udtStyleText.UStyle
                                        Case "Body Shaper"
                                            sImageFileName = "BodyShaper" & sImageFileName
                                        Case "Teddy"
                                            sImageFileName = "Teddy" & sImageFileName
                                        Case "Paneled Corset"
                                            sImageFileName = "Paneled" & sImageFileName
                                    End Select
                                Case "Leg Style"
                                    Select Case udtStyleText.UStyle
                                        Case "Body Shaper"
                                            sImageFileName = "BodyShaper" & sImageFileName
                                    End Select
                                Case "Bra Closure"
                                    Select Case udtStyleText.UStyle
                                        Case ""
                                            sImageFileName = "" & sImageFileName
                                    End Select
                            End Select
                        Case 6
                            ' Types 6 and 8 add a fixed prefix on the Waist Fit page regardless of
                            ' style: Pant for 6 and Skirt for 8. A Waist Fit row therefore needs a
                            ' matching prefixed picture in the Hemlines folder, or it shows as
                            ' Blank.
                            Select Case gsCurrentNav
                                Case "Waist Fit"
                                    sImageFileName = "Pant" & sImageFileName
                            End Select

                        Case 8
                            Select Case gsCurrentNav
                                Case "Waist Fit"
                                    sImageFileName = "Skirt" & sImageFileName
                            End Select


                        Case 12 ' Swimwear

                            Select Case gsCurrentNav
                                ' On the swimwear Bodice Style page, the UStyle name itself
                                ' becomes the prefix for Maillot, Bikini or Tankini; other styles
                                ' keep the stored name.
                                Case "Bodice Style"
                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            sImageFileName = "Maillot" & sImageFileName
                                        Case "Bikini"
                                            sImageFileName = "Bikini" & sImageFileName
                                        Case "Tankini"
                                            sImageFileName = "Tankini" & sImageFileName
                                    End Select
                                Case "Skirt Style"
                                    ' On Skirt Style, Maillot depends on ULength (1 gives Waist, 3
                                    ' gives Empire), while Bikini and Tankini use their style
                                    ' name. For example, Maillot with ULength 1 turns N into
                                    ' WaistN.
                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageFileName = "Waist" & sImageFileName
                                                Case 3
                                                    sImageFileName = "Empire" & sImageFileName
                                            End Select
                                        Case "Bikini"
                                            sImageFileName = "Bikini" & sImageFileName
                                        Case "Tankini"
                                            sImageFileName = "Tankini" & sImageFileName
                                    End Select
                                Case "Panty Styleline"
                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            Select Case udtStyle.ULength
                                                Case 1
                                                    sImageFileName = "MaillotWaist" & sImageFileName
                                                Case 3
                                                    sImageFileName = "MaillotEmpire" & sImageFileName
                                            End Select
                                    End Select
                                Case "Leg Style"
                                    ' Tankini shares the Bikini leg pictures, so both styles
                                    ' produce BikiniN.
                                    Select Case udtStyleText.UStyle
                                        Case "Maillot"
                                            sImageFileName = "Maillot" & sImageFileName
                                        Case "Bikini", "Tankini"
                                            sImageFileName = "Bikini" & sImageFileName
                                    End Select
                                Case "Waist Fit"
                                    ' Every swimwear Waist Fit name gets the Leotard prefix,
                                    ' whatever the style.
                                    sImageFileName = "Leotard" & sImageFileName

                            End Select

                    End Select

                    ' check if image file exists
                    If Not File.Exists(sFilePath & sImageFileName & ".png") Then sImageFileName = "Blank"

                    ' The caption is read again by row index rather than through vDR; both refer
                    ' to the same row. The Tag column is converted implicitly to Integer, so it
                    ' must hold a number in each row that has a caption. A null there throws, the
                    ' remaining rows are not added, and no item is checked.
                    sDisplay = vDT.Rows(vItemIndex)(sColumn).ToString
                    iTag = vDT.Rows(vItemIndex)(sColumn & "Tag")

                    ' Add a new gallery item to the group 
                    AddItemToGroup(GalleryGrp, sImageFileName, sDisplay, iTag)
                End If

                vItemIndex += 1
            Next
            Dim iCbIndex As Integer
            Dim iInitialItem As Integer

            ' define checked gallery item of the image gallery when form openS
            iInitialItem = BLBGetInitialGalleryItem(sColumn)
            ' get the index of checked item
            iCbIndex = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            ' The checked item is the one whose tag matches the current style value from
            ' BLBGetInitialGalleryItem. GetGalleryItemIndex receives the group and that value, and
            ' its result is used as an index into the group's items. For Pleats, Yokes or Belts
            ' only this one item is checked at load, even though the mode lets the user check
            ' more.
            If Not GalleryGrp.Items(iCbIndex) Is Nothing Then
                GalleryGrp.Items(iCbIndex).Checked = True
            End If

        Catch ex As Exception
            ' Errors from any step above, including query, conversion and index failures, are
            ' passed with the method name to GeneralError instead of reaching the caller. A failed
            ' load can therefore leave a partly filled group on the control.
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        Finally
            ' Runs on both success and failure. The gallery items were given only images, captions
            ' and integer tags, never rows, so the table can be disposed once loading ends.
            vDT.Dispose()
            vDBConnection.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the picture of one existing item, found by its tag. sImageName is appended to the
    ''' folder as given, with no .png added, so the caller passes the full file name. The folder
    ''' comes from BLBGetImageSubPath, so gsCurrentNav must still name the page that loaded the
    ''' group. If the file is missing, the item keeps its current picture.
    ''' </summary>
    Friend Sub BLBChangeGroupImages(ByVal GalleryGrp As Ribbon.GalleryItemGroup, ByVal sImageName As String, ByVal iItemTag As Integer)

        Dim sTemp As String = ""
        Dim iIndex As Integer
        Dim vFile As System.Type

        sTemp = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"
        ' The index is looked up from the tag with the same helper the loaders use to pick the
        ' checked item, and it is resolved before the file test.
        iIndex = GetGalleryItemIndex(GalleryGrp, iItemTag)

        If File.Exists(sTemp & sImageName) Then
            ' The image is read from disk on every call and assigned straight to the item found
            ' above.
            Dim vFile2 As Image = Image.FromFile(Path.GetFullPath(sTemp & sImageName))
            If File.Exists(sTemp & sImageName) Then
                GalleryGrp.Items(iIndex).ImageOptions.Image = vFile2
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps gsCurrentNav to a picture subfolder name under gsWDesignerImagesPath; several pages
    ''' also look at giGarmentType or the UStyle and LStyle text. It returns an empty string for any
    ''' page not listed. It also returns one when a listed page's inner Select has no match, for
    ''' example Pant Style with a garment type other than 6 or 11, or Bodice Style with a type other
    ''' than 11 or 12. Callers then use the images root.
    ''' </summary>
    Friend Function BLBGetImageSubPath() As String

        Dim sTemp As String = ""

        Select Case gsCurrentNav
            Case "Bra Cup Shape", _
                "Upper Cup Style", _
                "Bra Cup Seamline", _
                "Number of Cup Seams", _
                "Bra Back Style", _
                "Lower Bra Band", _
                "Bra Closure", _
                "Bra Back Style", _
                 "Strap Style", _
                 "Bra Cup Shape"
                sTemp = "Foundation"

            Case "Activewear Pant Leg Style", "Activewear Pant Style"
                sTemp = "Activewear"

            Case "Pant Style", "Pant Leg Style", "Skort Panel"
                ' For type 6 the LStyle text picks the folder: Thong gives Panties, and any style
                ' not in the list gives Pants. Type 11 always uses Bodysuits.
                Select Case giGarmentType
                    Case 6
                        Select Case udtStyleText.LStyle
                            Case "Briefs", "Bikinis", "Hip Huggers", "Thong", "String Bikini", "Waist Brief", "Bloomers", "Bloomers", "Tap Pants"
                                sTemp = "Panties"
                            Case Else
                                sTemp = "Pants"
                        End Select
                    Case 11
                        sTemp = "Bodysuits"

                End Select
            Case "Closure"
                sTemp = "Closures"
            Case "Styleline", "Front Darts", "Back Darts"
                ' Dart and styleline pages split by UStyle. A Bodysuit is looked up in
                ' DartsJumpsuits and a Leotard in DartsLeotards, matching the Jumpsuit and Leotard
                ' prefixes that BLBLoadStyleOptions adds for those styles.
                Select Case udtStyleText.UStyle
                    Case "Leotard"
                        sTemp = "DartsLeotards"
                    Case "Bodysuit"
                        sTemp = "DartsJumpsuits"
                    Case "Paneled Corset", "Teddy", "Body Shaper"
                        sTemp = "Foundation"
                    Case Else
                        sTemp = "Darts"
                End Select

            Case "Front Neckline", "Back Neckline", "Back Style"
                sTemp = "Necklines"

            Case "Waist Fit", "Hemline Sweep", "Hem Shape", "Hemline Treatment", "Hemline"
                ' Waist Fit shares the Hemlines folder with the hemline pages, so the Waist Fit
                ' names built by the loaders must be stored there.
                sTemp = "Hemlines"

            Case "Sleeve Style", "Sleeve Length", "Sleeve Hemline Shape", "Sleeve Cuff", "Sleeve Placket"
                sTemp = "Sleeves"
            Case "Collar Style"
                sTemp = "Collars"
            Case "Integrated Pocket"
                sTemp = "Pockets"
            Case "Center Back Style", "Waistline"
                sTemp = "Components"
            Case "Pant Length", "Skirt Length", "Bodice Length", "Length"
                sTemp = "Lengths"
            Case "Skirt Style"
                ' Swimwear skirts always use the Swimwear folder. Other garments use Swimwear only
                ' for UStyle Leotard, and Activewear for every other UStyle.
                Select Case giGarmentType
                    Case 12 ' swimwear
                        sTemp = "Swimwear"
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Leotard"
                                sTemp = "Swimwear"
                            Case Else
                                sTemp = "Activewear"
                        End Select

                End Select
            Case "Panty Style", "Panty Styleline", "Leg Style", "Leotard Leg Style", "Panty Leg Style"
                sTemp = "Panties"
            Case "Bodice Style" 'swimwear
                Select Case giGarmentType
                    Case 11 ' activewear
                        sTemp = "Activewear"
                    Case 12 ' swimwear
                        sTemp = "Swimwear"
                End Select
            Case Else
                ' Unlisted pages return early with an empty string, the same value sTemp starts
                ' with.
                Return ""
        End Select

        Return sTemp

    End Function

    ''' <summary>
    ''' Returns the stored style value that gallery item tags are compared with, keyed by the
    ''' caption column name passed to the loaders. Both compact column names (FNeck, CollarStyle)
    ''' and spaced page names (Upper Cup Style, Leg Style) are accepted. Several keys share one
    ''' field: Closure and LClosure both return LClosure, and PantyStyleline and Panty Styleline
    ''' both return LDarts.
    ''' </summary>
    Friend Function BLBGetInitialGalleryItem(ByVal sColumn As String) As Integer

        Select Case sColumn
            Case "FNeck" : Return udtStyle.FNeckline
            Case "BNeck" : Return udtStyle.BNeckline
            Case "Styleline"
                ' For giGarmentType 12 the Styleline key reads FDarts; every other type reads
                ' Styleline.
                Select Case giGarmentType
                    Case 12 ' swimwear
                        Return udtStyle.FDarts
                    Case Else
                        Return udtStyle.Styleline
                End Select

            Case "BodiceStyle" : Return udtStyle.BodiceStyle
            Case "FDarts" : Return udtStyle.FDarts
            Case "BDarts" : Return udtStyle.BDarts
            Case "NumFWaistDarts" : Return udtStyle.NumFWaistDarts
            Case "NumBWaistDarts" : Return udtStyle.NumBWaistDarts
            Case "NumFTorsoDarts" : Return udtStyle.NumFTorsoDarts
            Case "NumBTorsoDarts" : Return udtStyle.NumBTorsoDarts
            Case "ULength" : Return udtStyle.ULength
            Case "UClosure" : Return udtStyle.UClosure
            Case "LClosure" : Return udtStyle.LClosure
            Case "BClosure" : Return udtStyle.BClosure
            Case "Closure" : Return udtStyle.LClosure
            Case "PeplumStyle" : Return udtStyle.PeplumStyle
            Case "MidriffStyle" : Return udtStyle.MidriffStyle
            Case "StraplessStyleline" : Return udtStyle.Styleline
            Case "FWaistStyle" : Return udtStyle.FWaistStyle
            Case "BWaistStyle" : Return udtStyle.BWaistStyle
            Case "FDartStyle" : Return udtStyle.FDartShape
            Case "BDartStyle" : Return udtStyle.BDartShape
            Case "DartStyle" : Return udtStyle.LDarts
            Case "CbStyle" : Return udtStyle.CbBackStyle
            Case "HemSweep" : Return udtStyle.HemlineSweep
            Case "Waistline" : Return udtStyle.LWaist
            Case "WaistFit" : Return udtStyle.WaistFit
            Case "YokeSkirt" : Return udtStyle.LYoke
            Case "NumTiers", "NumFlounces" : Return udtStyle.NumTiers
            Case "NumGores" : Return udtStyle.NumGores
            Case "InsetHem" : Return udtStyle.InsetPleats
            Case "HemShape" : Return udtStyle.HemShape
            Case "Hemline" : Return udtStyle.HemlineTreatment
            Case "YokeSeam" : Return udtStyle.YokeSeam
            Case "YokeStyle" : Return udtStyle.YokeStyle
            Case "Flounce" : Return udtStyle.SkirtFlounce
            Case "WrapShape" : Return udtStyle.SkirtWrapShape
            Case "LeotardLegStyle", "LegStyle" : Return udtStyle.LeotardLegStyle
            Case "PantyStyle" : Return udtStyle.PantyStyle
            Case "PantyStyleline" : Return udtStyle.LDarts
            Case "PantStyle", "SkirtStyle" : Return udtStyle.LStyle
            Case "PantLegStyle" : Return udtStyle.PantLegStyle
            ' False converts to 0 for the Integer result, so SkortPanel is always matched against
            ' tag 0.
            Case "SkortPanel" : Return False
            Case "IntegratedPocket" : Return udtStyle.LPocket

            Case "Length", "PantLength", "SkirtLength", "BlouseLength", "SheathLength", "JacketLength"
                ' The length keys read a different field for each garment type: 2, 4 or 7 read
                ' SheathLenOption; 3 or 8 read SkirtLenOption; 5 or 6 read PantLenOption. For any
                ' other type no Return runs and the function ends, giving the Integer default of
                ' 0.
                Select Case giGarmentType
                    Case 2, 4, 7
                        Return udtStyle.SheathLenOption
                    Case 3, 8
                        Return udtStyle.SkirtLenOption
                    Case 5, 6
                        Return udtStyle.PantLenOption
                End Select

            Case "SleeveStyle" : Return udtStyle.SleeveStyle
            Case "SleeveSeam" : Return udtStyle.SleeveSeam
            Case "SleeveHemShape" : Return udtStyle.SleeveHemShape
            Case "SleeveCuff" : Return udtStyle.SleeveCuff
            Case "SleeveRaglan" : Return udtStyle.RaglanStyle
            Case "SleevePlacket" : Return udtStyle.SleevePlacket
            Case "SleeveLenOption" : Return udtStyle.SleeveLenOption

            Case "CollarStyle" : Return udtStyle.CollarStyle
            Case "CollarStyleline" : Return udtStyle.CollarStyleLine
            Case "CollarShawlType" : Return udtStyle.ShawlType
            Case "CollarShawlNotch", "CollarNotchShape" : Return udtStyle.NotchShape
            Case "CollarRollType" : Return udtStyle.CollarRollType
            Case "CollarLapelStyle" : Return udtStyle.LapelStyle
            Case "CollarLapelShape" : Return udtStyle.LapelShape
            Case "Linings" : Return udtStyle.Lining

            Case "Upper Cup Style" : Return udtStyle.BraUpperCupStyle
            Case "Number Cup Seams" : Return udtStyle.BraNumCupSeams
            Case "Bra Cup Seamline" : Return udtStyle.BraCupSeam
            Case "Bra Back Style" : Return udtStyle.BraBackStyle
            Case "Lower Bra Band" : Return udtStyle.BraLowerBand
            Case "Bra Cup Shape" : Return udtStyle.BraCupShape
            Case "Bra Closure" : Return udtStyle.BraClosure
            Case "Leg Style", "Panty Leg Style" : Return udtStyle.LeotardLegStyle
            Case "Strap Style" : Return udtStyle.StrapStyle
            Case "Panty Style" : Return udtStyle.PantyStyle
            Case "Panty Styleline" : Return udtStyle.LDarts
            ' Unknown keys return Nothing, which becomes 0 for an Integer, so they match the same
            ' item as a stored 0.
            Case Else : Return Nothing
        End Select


    End Function


    ''' <summary>
    ''' Builds a two-item Hemline Sweep gallery in code: tag 1 Straight and tag 2 Flared, with
    ''' pictures chosen by udtStyle.WaistFit. The tags line up with the HemlineSweep values that
    ''' BLBGetInitialGalleryItem returns for the HemSweep key. Worked example: WaistFit 3 with
    ''' giGarmentType 11 gives the names TopWaistSemiFitted and TopWaistSemiFittedFlared.
    ''' </summary>
    Friend Sub BLBLoadHemlineSweepStyleOptions(ByVal GalleryCtrl As GalleryControl, ByVal sColumn As String)

        Dim sFileName As String
        Dim sDisplayName As String
        Dim iTag As Integer
        Dim iHeight, iWidth As Integer
        Dim sGroupCaption As String = "Hemline Sweep"

        Try
            ' Sets the shared folder before AddItemToGroup is used. With gsCurrentNav set to
            ' Hemline Sweep, this is the Hemlines folder.
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            ' WaistFit 2 and 3 have their own pictures; every other value, including 0, uses the
            ' fitted set.
            Select Case udtStyle.WaistFit
                Case 2 ' unfitted
                    sFileName = "WaistUnfitted"
                    If giGarmentType = 11 Then sFileName = "Top" & sFileName
                    ' A missing picture falls back to Blank. AddItemToGroup checks the file again
                    ' and skips the item if Blank.png is also absent, so a group can end up with
                    ' fewer items than are listed here.
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Straight"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistUnfittedFlared"
                    If giGarmentType = 11 Then sFileName = "Top" & sFileName
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Flared"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case 3 ' semi-fitted
                    sFileName = "WaistSemiFitted"
                    If giGarmentType = 11 Then sFileName = "Top" & sFileName
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Straight"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistSemiFittedFlared"
                    If giGarmentType = 11 Then sFileName = "Top" & sFileName
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Flared"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case Else 'fitted
                    sFileName = "WaistFitted"
                    If giGarmentType = 11 Then sFileName = "Top" & sFileName
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Straight"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistFittedFlared"
                    If giGarmentType = 11 Then sFileName = "Top" & sFileName
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Flared"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

            End Select

            'checked gallery item of the image gallery when form opens
            Dim iInitialItem As Integer = BLBGetInitialGalleryItem(sColumn)
            ' The item at the returned index is checked directly. Any exception from this step is
            ' reported through GeneralError like the others.
            Dim iIndex As Integer = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            GalleryGrp.Items.Item(iIndex).Checked = True


        Catch ex As Exception
            ' No Finally block is needed here because no connection or table is created; the
            ' loaded images stay with the gallery items.
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fixed Waistline gallery for swimwear bodices, built only for UStyle Maillot or Tankini. The
    ''' tags are 0 No Waistline, 1 Waist and 2 Empire, with pictures named after the style, for
    ''' example TankiniEmpire.
    ''' </summary>
    Friend Sub BLBLoadSwimwearBodiceLengthOptions(ByVal GalleryCtrl As GalleryControl, ByVal sColumn As String)

        Dim sFileName As String
        Dim sDisplayName As String
        Dim iTag As Integer
        Dim iHeight, iWidth As Integer
        Dim sGroupCaption As String = "Waistline"

        Try
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            ' Any UStyle other than Maillot or Tankini adds no items, so the group is still empty
            ' when the initial item is looked up.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    sFileName = "MaillotTank"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "No Waistline"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "MaillotWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Waist"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "MaillotEmpire"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Empire"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)


                Case "Tankini"
                    sFileName = "TankiniTank"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "No Waistline"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "TankiniWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Waist"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "TankiniEmpire"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Empire"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
            End Select

            'checked gallery item of the image gallery when form opens
            Dim iInitialItem As Integer = BLBGetInitialGalleryItem(sColumn)
            Dim iIndex As Integer = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            GalleryGrp.Items.Item(iIndex).Checked = True


        Catch ex As Exception
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Tankini skirt gallery with seven options, tagged 1 to 7 in the same caption order for both
    ''' waist positions, so the stored skirt style picks the same caption whichever prefix is shown.
    ''' </summary>
    Friend Sub BLBLoadTankiniSkirtStyles(ByVal GalleryCtrl As GalleryControl, ByVal sColumn As String)

        Dim sFileName As String
        Dim sDisplayName As String
        Dim iTag As Integer
        Dim iHeight, iWidth As Integer
        Dim sGroupCaption As String = "Skirt Style"

        Try
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            ' ULength picks the picture prefix: 1 gives Waist names such as WaistGored, and 3
            ' gives Empire names such as EmpireGored. These are the same waist and empire codes
            ' the prefixes in BLBLoadStyleOptions use. Any other ULength adds no items.
            Select Case udtStyle.ULength
                Case 1 ' waist
                    sFileName = "WaistStraight"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Classic"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistGored"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Gored"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistGathered"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Gathered"
                    iTag = 3
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistFlounced"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Flounced"
                    iTag = 4
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistHandkerchief"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Handkerchief"
                    iTag = 5
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistScarfHem"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Scarf Hem"
                    iTag = 6
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistSlashWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Slash Waist"
                    iTag = 7
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case 3 ' empire
                    sFileName = "EmpireStraight"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Classic"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "EmpireGored"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Gored"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "EmpireGathered"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Gathered"
                    iTag = 3
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "EmpireFlounced"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Flounced"
                    iTag = 4
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "EmpireHandkerchief"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Handkerchief"
                    iTag = 5
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "EmpireScarfHem"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Scarf Hem"
                    iTag = 6
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "EmpireSlashWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Slash Waist"
                    iTag = 7
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
            End Select

            'checked gallery item of the image gallery when form opens
            Dim iInitialItem As Integer = BLBGetInitialGalleryItem(sColumn)
            Dim iIndex As Integer = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            GalleryGrp.Items.Item(iIndex).Checked = True


        Catch ex As Exception
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Swimwear Styleline gallery with two options each for Maillot, Tankini and Bikini: tag 0 None
    ''' and tag 1 Princess. Pictures are named by style plus Tank or Princess, for example
    ''' BikiniPrincess. When giGarmentType is 12, BLBGetInitialGalleryItem compares these tags with
    ''' udtStyle.FDarts for the Styleline key.
    ''' </summary>
    Friend Sub BLBLoadSwimwearStylelineOptions(ByVal GalleryCtrl As GalleryControl, ByVal sColumn As String)

        Dim sFileName As String
        Dim sDisplayName As String
        Dim iTag As Integer
        Dim iHeight, iWidth As Integer
        Dim sGroupCaption As String = "Styleline"

        Try
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            ' Any UStyle other than the three listed here adds nothing and leaves the group empty.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    sFileName = "MaillotTank"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "None"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "MaillotPrincess"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Princess"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "Tankini"
                    sFileName = "TankiniTank"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "None"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "TankiniPrincess"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Princess"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "Bikini"
                    sFileName = "BikiniTank"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "None"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "BikiniPrincess"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Princess"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

            End Select

            'checked gallery item of the image gallery when form opens
            Dim iInitialItem As Integer = BLBGetInitialGalleryItem(sColumn)
            Dim iIndex As Integer = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            GalleryGrp.Items.Item(iIndex).Checked = True


        Catch ex As Exception
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bra Closure gallery whose tags keep one meaning across all styles: 1 Back Hooks, 2 Front
    ''' Hooks, 3 Front Clasp, 4 Velcro, 5 Back Lacing and 6 Front Lacing. Each style offers a
    ''' subset, so a stored closure value always names the same caption whichever style is active.
    ''' Styles that are not listed add no items.
    ''' </summary>
    Friend Sub BLBLoadBraClosureStyleOptions(ByVal GalleryCtrl As GalleryControl, ByVal sColumn As String)

        Dim sFileName As String
        Dim sDisplayName As String
        Dim iTag As Integer
        Dim iHeight, iWidth As Integer
        Dim sGroupCaption As String = "Bra Closure"

        Try
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            Select Case udtStyleText.UStyle
                Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra"
                    sFileName = "ClosureBackHooks"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Back Hooks"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "ClosureFrontHooks"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Front Hooks"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    ' Front Clasp is added only for Underwire Bra with BraLowerBand 2. For
                    ' example, Unwired Bra gives tags 1, 2 and 4, while Underwire Bra with
                    ' BraLowerBand 2 gives 1, 2, 3 and 4, still in tag order.
                    If udtStyleText.UStyle = "Underwire Bra" And udtStyle.BraLowerBand = 2 Then
                        sFileName = "ClosureFrontClasp"
                        If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                        sDisplayName = "Front Clasp"
                        iTag = 3
                        AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
                    End If

                    sFileName = "ClosureVelcro"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Velcro"
                    iTag = 4
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "Paneled Corset"
                    ' For Paneled Corset the udtStyleText.Styleline text decides the options. Bra
                    ' Top offers only Back Hooks (1) and Back Lacing (5), with BraTop pictures;
                    ' every other styleline offers tags 1, 2, 5 and 6.
                    Select Case udtStyleText.Styleline
                        Case "Bra Top"
                            sFileName = "BraTopHooks"
                            If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                            sDisplayName = "Back Hooks"
                            iTag = 1
                            AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                            sFileName = "BraTopLacing"
                            If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                            sDisplayName = "Back Lacing"
                            iTag = 5
                            AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                        Case Else
                            sFileName = "PaneledCorsetBackHooks"
                            If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                            sDisplayName = "Back Hooks"
                            iTag = 1
                            AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                            sFileName = "PaneledCorsetFrontHooks"
                            If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                            sDisplayName = "Front Hooks"
                            iTag = 2
                            AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                            sFileName = "PaneledCorsetBackLacing"
                            If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                            sDisplayName = "Back Lacing"
                            iTag = 5
                            AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                            sFileName = "PaneledCorsetFrontLacing"
                            If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                            sDisplayName = "Front Lacing"
                            iTag = 6
                            AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
                    End Select

                Case "Corset Stay 1"
                    sFileName = "CorsetStay1BackLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Back Lacing"
                    iTag = 5
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "CorsetStay1FrontLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Front Lacing"
                    iTag = 6
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "Corset Stay 2"
                    sFileName = "CorsetStay2BackLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Back Lacing"
                    iTag = 5
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "CorsetStay2FrontLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Front Lacing"
                    iTag = 6
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "17th Corset 2"
                    sFileName = "Corset4BackLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Back Lacing"
                    iTag = 5
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "Corset4FrontLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Front Lacing"
                    iTag = 6
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "Waist Cincher"
                    ' Waist Cincher uses one hooks picture for tags 1 and 2 and one lacing picture
                    ' for tags 5 and 6, so each front and back pair looks the same and differs
                    ' only by caption.
                    sFileName = "WaistCincherHooks"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Back Hooks"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistCincherHooks"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Front Hooks"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistCincherLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Back Lacing"
                    iTag = 5
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "WaistCincherLacing"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Front Lacing"
                    iTag = 6
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
            End Select

            'checked gallery item of the image gallery when form opens
            Dim iInitialItem As Integer = BLBGetInitialGalleryItem(sColumn)
            Dim iIndex As Integer = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            GalleryGrp.Items.Item(iIndex).Checked = True


        Catch ex As Exception
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Activewear Bodice Length gallery tagged 0 No Waistline, 1 Waist and 2 Empire. Bodysuit and
    ''' Leotard use their own picture names, and every other UStyle uses the Classic set.
    ''' BodiceStyle Ballerina removes the Empire option for Leotard and for the Classic set.
    ''' </summary>
    Friend Sub BLBLoadActivewearBodiceLengthOptions(ByVal GalleryCtrl As GalleryControl, ByVal sColumn As String)

        Dim sFileName As String
        Dim sDisplayName As String
        Dim iTag As Integer
        Dim iHeight, iWidth As Integer
        Dim sGroupCaption As String = "Bodice Length"

        Try
            sFilePath = gsWDesignerImagesPath & BLBGetImageSubPath() & "\"

            iHeight = 150
            iWidth = 150

            ' Initialize gallery group
            Dim GalleryGrp As New GalleryItemGroup()

            ' Initialize the properties
            GalleryCtrl.Gallery.ItemImageLayout = ImageLayoutMode.ZoomInside
            GalleryCtrl.Gallery.ImageSize = New Size(iWidth, iHeight)
            GalleryCtrl.Gallery.ShowItemText = True
            GalleryCtrl.Gallery.ItemCheckMode = Gallery.ItemCheckMode.SingleCheckInGroup
            GalleryGrp.Caption = sGroupCaption

            ' Add the gallery group to the gallery control
            GalleryCtrl.Gallery.Groups.Add(GalleryGrp)

            Select Case udtStyleText.UStyle
                Case "Bodysuit"
                    sFileName = "Bodysuit"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "No Waistline"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "BodysuitWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Waist"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "BodysuitEmpire"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Empire"
                    iTag = 2
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                Case "Leotard"
                    sFileName = "Leotard"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "No Waistline"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "LeotardWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Waist"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    ' For a Ballerina leotard only tags 0 and 1 are added; udtStyle.ULength is
                    ' left as it is in this branch.
                    If Not udtStyleText.BodiceStyle = "Ballerina" Then
                        sFileName = "LeotardEmpire"
                        If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                        sDisplayName = "Empire"
                        iTag = 2
                        AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
                    End If
                Case Else
                    sFileName = "ClassicStraight"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "No Waistline"
                    iTag = 0
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    sFileName = "ClassicWaist"
                    If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                    sDisplayName = "Waist"
                    iTag = 1
                    AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)

                    If udtStyleText.BodiceStyle = "Ballerina" Then
                        ' This branch also writes shared state. When a Ballerina bodice has
                        ' ULength 3, both udtStyle.ULength and its text are reset to No Waistline
                        ' before the initial item is chosen, so this and any later reader of the
                        ' global style sees 0. Other ULength values are left alone.
                        Select Case udtStyle.ULength
                            Case 3
                                udtStyle.ULength = 0
                                udtStyleText.ULength = "No Waistline"
                        End Select
                    Else
                        sFileName = "ClassicEmpire"
                        If Not File.Exists(sFilePath & sFileName & ".png") Then sFileName = "Blank"
                        sDisplayName = "Empire"
                        iTag = 2
                        AddItemToGroup(GalleryGrp, sFileName, sDisplayName, iTag)
                    End If

            End Select

            'checked gallery item of the image gallery when form opens
            Dim iInitialItem As Integer = BLBGetInitialGalleryItem(sColumn)
            Dim iIndex As Integer = GetGalleryItemIndex(GalleryGrp, iInitialItem)
            GalleryGrp.Items.Item(iIndex).Checked = True


        Catch ex As Exception
            Dim sModuleName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates one gallery item from sFilePath plus sImageName plus .png, so a caller must set
    ''' sFilePath first. The tag is the value later compared with the stored style setting to find
    ''' the checked item. The image is loaded from disk separately for every item, even when two
    ''' items share one file.
    ''' </summary>
    Private Sub AddItemToGroup(ByVal GalleryGrp As GalleryItemGroup, ByVal sImageName As String, _
    ByVal sImageTitle As String, ByVal iTag As Integer)

        Dim GalleryItm As GalleryItem
        Dim sDesc As String = ""
        Dim vFile As Image

        ' Nothing is added when the file is missing. Callers have already swapped in Blank, so an
        ' item is only lost when Blank.png is missing too.
        If File.Exists(sFilePath & sImageName & ".png") Then
            vFile = Image.FromFile(Path.GetFullPath(sFilePath & sImageName & ".png"))
            ' Add a new gallery item to the group 
            GalleryItm = New GalleryItem(vFile, sImageTitle, sDesc)
            ' The tag is stored as an Integer, the same type BLBGetInitialGalleryItem returns for
            ' matching, with an empty description beside the caption.
            GalleryItm.Tag = iTag
            GalleryGrp.Items.Add(New DevExpress.XtraBars.Ribbon.GalleryItem(GalleryItm))
        End If
    End Sub

End Module
