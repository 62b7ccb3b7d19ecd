Module modLFL
    ''' <summary>
    ''' Shared scratch field for the image path. Every page sets it just before each image call, so
    ''' no value carries over from one image or page to the next.
    ''' </summary>
    Private sImageName As String
    Private sCaption As String
    ''' <summary>
    ''' Built once, when the module is first used, from gsSystemPath. That value must already be set
    ''' before any page here is built, or every image path will be missing its root. VB string
    ''' literals have no escape characters, so each backslash here is a literal path separator.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span for every bullet and numbered list row in these pages. It is passed as text, not
    ''' as a number.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Builds the screen introduction page into sBodyText. The helpers extend sBodyText in the
    ''' order they are called, so the call order is the page order. Each CreateBulletListRowHTML
    ''' must be closed by EndBulletListRowHTML before the next image or heading.
    ''' </summary>
    Friend Sub LFLIntro(ByRef sBodyText As String)

        'create html for the intro page

        'article heading
        InsertHelpH2("Introduction to Line for Line", sBodyText)

        'basic article text
        InsertHelpRow("Technical drawings, flats, and floats can be created and edited in the Line for Line module.  The technical drawings can be saved with style sheets and garment and sewing specification sheets.", sBodyText)

        'image of home screen
        sImageName = sImagePath & "HomeScreens\LFLHome.png"
        ' The body text is the first argument here, unlike the Insert and Append helpers, which
        ' take it last. The path comes second and the caption third.
        PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line Home Screen")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Line for Line can automatically generate thousands of technical drawings for women, men, and children.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Garment types include blouses, shirts, dresses, jackets, jumpsuits, pants, skirts, foundation, activewear, swimwear, and accessories.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Garment components include bodices, sleeves, collars, darts, pockets and other details.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of women's designer
        sImageName = sImagePath & "lfl\lflwdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Generate Women's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of men's designer
        sImageName = sImagePath & "lfl\lflmdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Generate Men's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of children's designer
        sImageName = sImagePath & "lfl\lflcdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Generate Children's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of garment types drop down
        sImageName = sImagePath & "lfl\lflgarmentsdropdown.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Types")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Technical drawings automatically generated in Line for Line can be saved and opened in the Line for Line Editor.", sBodyText)
        ' The same sentence appears in LFLBookIntro and in Lesson 1, so keep all three copies in
        ' step.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The front and back drawings will be saved into two separate files with FRONT and BACK appended to the file name you entered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Line for Line editor provides tools to edit the technical drawings and add specifications.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the technical drawing in the Line for Line Editor to an AutoCAD formatted DXF file and open and further edit the drawing in programs such as Corel Draw or Adobe Illustator.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the technical drawing in the Line for Line Editor to a raster file - PNG format - and open in art programs such as Paint or Snag It.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of editor
        sImageName = sImagePath & "lfl\lfleditor.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line Editor")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of specifications
        sImageName = sImagePath & "lfl\lflSpecs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Specifications")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of technical drawing opened in Corel Draw
        sImageName = sImagePath & "lfl\techincoreldraw.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing in Corel Draw")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of technical drawing opened in Windows Paint
        sImageName = sImagePath & "lfl\techinpaint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing in Windows Paint")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns generated and saved from the Fit Garments module and the Pattern Libraries will also be saved with their technical drawings - the front and back images seen in the lower right corner of any of the garment screens.  These drawings can also be edited in the Line for Line Editor.", sBodyText)
        ' This folder name is also given in LFLCreate and LFLBookIntro, so change all of them
        ' together.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Full size male, female, and child croquis figures ship with Cameo.  You can open or merge these croquis with your technical drawings to aid in editing the technical drawings.  The croquis are stored in the Cameo\TechDrawings folders.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of technical drawings in libraries
        sImageName = sImagePath & "\LFL\LFLLibraries.png"
        ' This is the only place in this page where the caption goes through sCaption. The other
        ' images pass their caption as a literal.
        sCaption = "Technical Drawings in Libraries"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of croquis
        sImageName = sImagePath & "lfl\lflcroquis.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Croquis")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Your technical drawings can be saved with Cameo style sheets, specification sheets, and used in sewing guide sheets.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of tech drawing on style sheet
        sImageName = sImagePath & "lfl\sstech.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing on Style Sheet")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of tech drawing on specification sheet
        sImageName = sImagePath & "lfl\lflspecsheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing on Specification Sheet")

        ' In print, every page ends with a divider, so the next page in the document starts after
        ' a rule. On screen, the page ends at its last caption.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub
    ''' <summary>
    ''' This is the print-book version of the introduction. It has the same opening, then groups the
    ''' bullets and images under two H3 sections: generating drawings, and the editor.
    ''' </summary>
    Friend Sub LFLBookIntro(ByRef sBodyText As String)

        'create html for the book intro page

        'chapter heading

        If gbPrintDoc Then
            ' The chapter heading appears only in print. The chapter number is fixed here, so it
            ' must match the chapter order of the printed book.
            InsertHelpH1("Chapter 10: Line for Line", sBodyText)
        End If

        'article heading
        InsertHelpH2("Introduction to Line for Line", sBodyText)

        'basic article text
        InsertHelpRow("Technical drawings, flats, and floats can be created and edited in the Line for Line module.  The technical drawings can be saved with style sheets and garment and sewing specification sheets.", sBodyText)

        'image of home screen
        sImageName = sImagePath & "HomeScreens\LFLHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line Home Screen")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        ' Starts the first H3 section. Its bullets and images run up to the Line for Line Editor
        ' heading below.
        InsertHelpH3("Generating Technical Drawings", sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Line for Line can automatically generate thousands of technical drawings for women, men, and children.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns saved from the Fit Garments module and the Pattern Libraries will also be saved with their technical drawings - the front and back sketches seen in the lower right corner of any of the garment screens. These front and back drawings will be saved in the Cameo .tdr format in the TechDrawings folder and can be edited in Line for Line.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Garment types include blouses, shirts, dresses, jackets, jumpsuits, pants, skirts, foundation, activewear, swimwear, and accessories.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Garment components include bodices, sleeves, collars, darts, pockets and other details.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns generated and saved from the Fit Garments module and the Pattern Libraries will also be saved with their technical drawings - the front and back images seen in the lower right corner of any of the garment screens.  These drawings can also be edited in the Line for Line Editor.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of women's designer
        sImageName = sImagePath & "lfl\lflwdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Generate Women's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of men's designer
        sImageName = sImagePath & "lfl\lflmdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Generate Men's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of children's designer
        sImageName = sImagePath & "lfl\lflcdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Generate Children's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of garment types drop down
        sImageName = sImagePath & "lfl\lflgarmentsdropdown.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Types")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of technical drawings in libraries
        sImageName = sImagePath & "\LFL\LFLLibraries.png"
        sCaption = "Technical Drawings in Libraries"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        ' The second H3 section. The croquis, style sheet and specification sheet bullets that the
        ' screen intro splits across three lists are gathered into this one list.
        InsertHelpH3("Line for Line Editor", sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Technical drawings automatically generated in Line for Line can be saved and opened in the Line for Line Editor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The front and back drawings will be saved into two separate files with FRONT and BACK appended to the file name you entered.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Line for Line editor provides tools to edit the technical drawings and add specifications.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Full size male, female, and child croquis figures ship with Cameo.  You can open or merge these croquis with your technical drawings to aid in editing the technical drawings.  The croquis are stored in the Cameo\TechDrawings folders.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Technical drawings can be saved with Cameo style sheets, specification sheets, and used in sewing guide sheets.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of editor
        sImageName = sImagePath & "lfl\lfleditor.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line Editor")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of specifications
        sImageName = sImagePath & "lfl\lflSpecs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Specifications")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of croquis
        sImageName = sImagePath & "lfl\lflcroquis.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Croquis")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of tech drawing on style sheet
        sImageName = sImagePath & "lfl\sstech.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing on Style Sheet")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of tech drawing on specification sheet
        sImageName = sImagePath & "lfl\lflspecsheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing on Specification Sheet")

        ' This is the same print-only closing divider as at the end of LFLIntro.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub
    ''' <summary>
    ''' Builds the page on creating drawings. The bullet steps are followed by one image per step.
    ''' The home screen image appears only on screen.
    ''' </summary>
    Friend Sub LFLCreate(ByRef sBodyText As String)

        'create html for the create page

        'create a header 2 row
        InsertHelpH2("Create Technical Drawings", sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "To automatically create technical drawings, choose Line for Line on the Cameo Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired body type - Women, Men, or Children on the Line for Line Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The technical drawings screen will open to blouses for Women, shirts for Men, and tops for Children.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To select a different garment type, click on the Garments drop down menu.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Make your style choices and press Next Option to proceed through all of the available options.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Closures, darts necklines, collars, sleeves, cuffs, and other style components will be displayed based on the garment type selected.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The front and back technical drawings will update as you make your selections.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Previous Option to go back screen by screen and change selection style options.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To sort style options alphabetically, check the Sort check box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To reset all style options back to the beginning, press the Reset button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Press Save on the toolbar when finished to save the technical drawings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "On the Save Drawings screen, enter a file name for the style and press Save.  The drawings will be saved in the Cameo\TechDrawings folder.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        ' The Cameo Home screen image appears only on screen. In print, the images start with the
        ' women's drawings.
        If Not gbPrintDoc Then

            'image of home screen
            sImageName = sImagePath & "learning\lfl\lflhome.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line on the Cameo Home Screen")

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

        'image of women's technical drawings
        sImageName = sImagePath & "lfl\lflwdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Women's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of men's technical drawings
        sImageName = sImagePath & "lfl\lflmdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Men's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of children's technical drawings
        sImageName = sImagePath & "lfl\lflcdesigner.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Children's Technical Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of garment drop down menu
        sImageName = sImagePath & "lfl\lfldropdown.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garments Drop Down Menu")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of toolbar
        sImageName = sImagePath & "lfl\lfltoolbar.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Toolbar")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of the save screen
        sImageName = sImagePath & "lfl\lflsave.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Front and Back Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of tech drawings saved in folder
        sImageName = sImagePath & "lfl\lflfolders.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawings Folders")

        ' This is the same print-only closing divider as on the other pages.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub
    ''' <summary>
    ''' Builds the editing page in three parts: opening drawings in the editor, exporting under an
    ''' H3, and editing raster images under another H3. Each part is a bullet list followed by its
    ''' images.
    ''' </summary>
    Friend Sub LFLEdit(ByRef sBodyText As String)

        'create html for the edit page

        'create a header 2 row
        InsertHelpH2("Editing Technical Drawings", sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "On the Save Next screen, choose to open the front and back drawings in Editor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The drawings will be opened onto the drawing screen, ungrouped, and ready to edit.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The tools in the Line for Line Editor works in the same way as those tools in Cameo Pattern Design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the drawing and editing tools to make any desired changes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Add specifications to the drawing using the Specification (SK) tool on the Create menu.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of in save next screen
        sImageName = sImagePath & "lfl\lflsavenext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Next Screen")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of tech drawings opened in editor
        sImageName = sImagePath & "lfl\lfleditor.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drawings on Line for Line Editor Screen")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of specifications added to drawings
        sImageName = sImagePath & "lfl\lflspecs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Specifications")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'create a header 3 row
        InsertHelpH3("Exporting Technical Drawings", sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "After completing all desired editing, you can export the technical drawings to a variety of file types including BMP, JPG, PNG, and DXF.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "BMP, JPG, and PNG files can be opened and edited in programs such as Windows Paint or SnagIt.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Save the drawing to a BMP, JPG, and PNG file if you wish to add the drawing to a Cameo Style Sheet or Cameo Specification Sheet.", sBodyText)
        ' The strong tags are part of the item string. Any edit to this text must keep them
        ' paired.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<strong>The drawing will have some white space around and may need to be resized to view properly on the Style Sheet or Specification Sheet.</strong>", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To add the drawing to a Cameo Style Sheet or Cameo Specification Sheet, you will need to edit in Windows Paint for similar program.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of tech drawing on specifications screen
        sImageName = sImagePath & "lfl\lflspecsheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specification Sheet")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'create a header 3 row
        InsertHelpH3("Editing Raster Images", sBodyText)

        'start a bulleted list
        CreateBulletListRowHTML(sColSpan, sBodyText)

        'list of bulleted text
        AppendBulletItemHTMLArrow(GetArrowColor(), "Review <strong>Line for Line Project 3 - Editing Images</strong> - for instructions on how to edit raster images such as PNG, BMP, and JPG formatted files..", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "DXF files can be opened in art programs such as Corel Draw or Adobe Illustrator.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Save As from the File menu and enter file name.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired file type and save the drawing to the desired folder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To open the Line for Line Editor and edit previously saved drawings, choose Editor on the Line for Line home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Open (FO) from the File menu and browse to the location of the saved file to open it in the Line for Line Editor.", sBodyText)

        'end the bulleted list
        EndBulletListRowHTML(sBodyText)

        'image of technical drawing opened in Paint
        sImageName = sImagePath & "lfl\techinpaint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Skirt Drawing Opened in Paint")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of technical drawing opened in Corel Draw
        sImageName = sImagePath & "lfl\techincoreldraw.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tech Drawing Opened in Corel Draw")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'image of file formats
        sImageName = sImagePath & "lfl\lflfileformats.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line File Formats")

        ' This is the same print-only closing divider as on the other pages.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub
    ''' <summary>
    ''' Builds the lesson pages' opening: an H1 shown in both screen and print, then Lesson 1.
    ''' LFLProject2 and LFLProject3 have no H1 of their own, so this page must come first.
    ''' </summary>
    Friend Sub LFLProject1(ByRef sBodyText As String)

        'create html for the first project page

        'heading
        InsertHelpH1("Line for Line Project", sBodyText)

        ' The Projects Guide note and the Help Guides image are left out of print.
        If Not gbPrintDoc Then

            'add a note about the projects guide
            InsertHelpNoteHTML("The Line for Line projects can also be found in the Cameo Projects Guide.", sBodyText)

            'add the Help Guides image
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            ' This path is built from gsSystemPath at call time rather than from sImagePath. It
            ' names the same Images folder, the same as sImagePath &
            ' "learning\intro\helpguides.png".
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

        'create a header 2 row
        InsertHelpH2("Lesson 1: Create Technical Drawing", sBodyText)

        'start a numbered list using the column span
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        'list of ordered text
        AppendNumberedListItemHTML("Launch Cameo Line for Line on the Cameo Home screen under Style Manager.", sBodyText)
        AppendNumberedListItemHTML("Choose Women on the Cameo Line for Line Home screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Skirts from the Garments drop-down menu.", sBodyText)
        AppendNumberedListItemHTML("Choose Classic for the skirt style and press Next Option.", sBodyText)
        AppendNumberedListItemHTML("Press Next Option until you get to the Closures screen.  Choose Back Zipper for the Closure", sBodyText)
        AppendNumberedListItemHTML("Press Next Option until you get to the Hemline Sweep screen and choose Flared.", sBodyText)
        AppendNumberedListItemHTML("Press Save on the toolbar.", sBodyText)
        ' Lessons 2 and 3 refer back to this file name, so a change here must be made in their
        ' steps too.
        AppendNumberedListItemHTML("Enter Cameo 100 Skirt for the file name and press Save.", sBodyText)
        AppendNumberedListItemHTML("The front and back drawings will be saved into two separate files with FRONT and BACK appended to the file name you entered.", sBodyText)
        AppendNumberedListItemHTML("Choose Open front and back drawings in Editor on the next screen.", sBodyText)

        'end the numbered list
        EndNumberedListRowHTML(sBodyText)

        'add Line for Line image on the Cameo Home screen
        sImageName = sImagePath & "homescreens\LFLHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Line for Line Home Screen")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add skirts garment type image
        sImageName = sImagePath & "learning\lfl\LFLSkirt1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Choose Skirts for the Garment Type")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add flared hemline sweep image
        sImageName = sImagePath & "learning\lfl\LFLSkirt2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Choose Flared Hemline Sweep")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add save screen image
        sImageName = sImagePath & "learning\lfl\LFLSave.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save the Drawings")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add save next screen image
        sImageName = sImagePath & "learning\lfl\LFLSaveNext.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open Drawings in Editor")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add drawings in editor image
        sImageName = sImagePath & "learning\lfl\LFLOpenDrawings.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drawings in Editor")


        ' This is the same print-only closing divider as on the other pages.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub
    ''' <summary>
    ''' Lesson 2 continues from the drawings that Lesson 1 left open in the editor. It has only an
    ''' H2 and no page H1.
    ''' </summary>
    Friend Sub LFLProject2(ByRef sBodyText As String)

        'create html for the second project page

        'create a header 2 row
        InsertHelpH2("Lesson 2: Add Specifications", sBodyText)

        'start a numbered list using the column span
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        'list of ordered text
        AppendNumberedListItemHTML("Select and delete the skirt back drawing.", sBodyText)
        AppendNumberedListItemHTML("Choose Save to PNG from the File menu.", sBodyText)
        ' This PNG, Cameo 100 Skirt.png, is the file that Lesson 3 opens in Paint. Keep the two
        ' names the same.
        AppendNumberedListItemHTML("Enter <strong>Cameo 100 Skirt</strong> for the file name and press Save.", sBodyText)
        AppendNumberedListItemHTML("Choose Specification (SK) from the Create menu.", sBodyText)
        AppendNumberedListItemHTML("SNAP to the center of the bottom of the waistband.", sBodyText)
        AppendNumberedListItemHTML("SNAP to the center of the skirt hemline.", sBodyText)
        ' The two units describe the same length: 24 in × 2.54 = 60.96 cm, rounded to 61 cm.
        ' Change both if either changes.
        AppendNumberedListItemHTML("Enter 24 in or 61cm for the specification measurement.", sBodyText)
        AppendNumberedListItemHTML("Set the text height as desired.", sBodyText)
        AppendNumberedListItemHTML("Press Apply.", sBodyText)
        AppendNumberedListItemHTML("Drag the specification to the right of the skirt and CLICK to set it in place.", sBodyText)
        AppendNumberedListItemHTML("Repeat to the add the specification for the waistband and the hemline as shown.", sBodyText)
        AppendNumberedListItemHTML("Choose Save As PNG from the File menu and enter <strong>Cameo 100 Skirt Tech</strong> for the file name.", sBodyText)
        ' Lesson 3 browses to this same TechDrawings\Women folder.
        AppendNumberedListItemHTML("Browse to the TechDrawings\Women folder and save the drawing.", sBodyText)

        'end the numbered list
        EndNumberedListRowHTML(sBodyText)

        'add length specification image
        sImageName = sImagePath & "learning\lfl\LFLSpec1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Length Specification")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add waist and hem specifications image
        sImageName = sImagePath & "learning\lfl\LFLSpec2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Add Waist and Hem Specifications")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add save to PNG image
        sImageName = sImagePath & "learning\lfl\LFLSavePNG.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save to PNG")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add technical drawings folders image
        sImageName = sImagePath & "learning\lfl\LFLSaveTech.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawings Folders")

        ' This is the same print-only closing divider as on the other pages.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub
    ''' <summary>
    ''' Lesson 3 edits the PNG files saved in Lesson 2. It has two H3 parts: opening the image in
    ''' Paint, and editing it there. Each part is a numbered list followed by its images.
    ''' </summary>
    Friend Sub LFLProject3(ByRef sBodyText As String)

        'create html for the third project page

        'create header 2 and header 3 rows
        InsertHelpH2("Lesson 3:  Edit Images", sBodyText)
        ' The first H3 sits directly under the H2 with no text between them.
        InsertHelpH3("Open Image in Windows Paint", sBodyText)

        'start a numbered list using the column span
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        'list of ordered text
        AppendNumberedListItemHTML("The PNG files saved from the Line for Line Editor will be saved to a large drawing file and need to be edited to fit properly on the Style Sheets and Specification Sheets.  Windows Paint or similar art program is used to edit these files.", sBodyText)
        AppendNumberedListItemHTML("Choose Open File Manager on the Line for Line Editor File menu and browse to the TechDrawings/Women folder.", sBodyText)
        ' This file is the one saved in Lesson 2, step 3. The name must match that step.
        AppendNumberedListItemHTML("Right mouse click on the file Cameo 100 Skirt.png and choose Open With/Paint (or other similar program).", sBodyText)

        'end the numbered list
        EndNumberedListRowHTML(sBodyText)

        'add file manager image
        sImageName = sImagePath & "learning\lfl\LFLSkirt7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open Program Folder in Windows File Manager")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add open in paint image
        sImageName = sImagePath & "learning\lfl\LFLSkirt8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open File in Paint")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add paint program image
        sImageName = sImagePath & "learning\lfl\LFLSkirt9.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Paint Program")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'create a header 3 row
        InsertHelpH3("Edit Image in Windows Paint", sBodyText)

        'start a numbered list using the column span
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        'list of ordered text
        AppendNumberedListItemHTML("Type Ctrl-A to select the skirt drawing and drag it to the left side of the screen.", sBodyText)
        AppendNumberedListItemHTML("Grab the middle handle of the Paint drawing screen and drag the window to the left to resize the image.", sBodyText)
        AppendNumberedListItemHTML("Choose Resize on the Paint toolbar.  The Resize and Skew window will open.", sBodyText)
        ' The 300-pixel height is repeated in the next step. Change both together.
        AppendNumberedListItemHTML("Choose to resize by Pixels.  Enter 300 for the VERTICAL setting and make certain the Maintain Aspect Ratio box is checked and press OK.", sBodyText)
        AppendNumberedListItemHTML("The skirt drawing has now been resized to 300 pixels in height.", sBodyText)
        AppendNumberedListItemHTML("Choose a color and fill the skirt if desired and then save the file.", sBodyText)
        ' The specifications drawing is the Cameo 100 Skirt Tech file saved at the end of Lesson
        ' 2.
        AppendNumberedListItemHTML("Repeat these steps to resize the skirt specifications drawing.", sBodyText)

        'end the numbered list
        EndNumberedListRowHTML(sBodyText)

        'add drag skirt image
        sImageName = sImagePath & "learning\lfl\LFLSkirt10.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drag Skirt to the Left")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add resize drawing window image
        sImageName = sImagePath & "learning\lfl\LFLSkirt11.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Resize the Drawing Window")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add paint toolbar resize image
        sImageName = sImagePath & "learning\lfl\LFLSkirt12.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Resize on the Paint Toolbar")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add resize and skew window image
        sImageName = sImagePath & "learning\lfl\LFLSkirt13.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Resize and Skew Window")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add resized skirt drawing image
        sImageName = sImagePath & "learning\lfl\LFLSkirt14.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Skirt Drawing Resized")

        'add a horizontal image divider
        InsertHelpImageDivider(sBodyText)

        'add resized skirt technical drawing image
        sImageName = sImagePath & "learning\lfl\LFLSkirt15.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Skirt Technical Drawing Resized")

        ' This is the same print-only closing divider as on the other pages.
        If gbPrintDoc Then

            'add a horizontal image divider
            InsertHelpImageDivider(sBodyText)

        End If

    End Sub


End Module
