''' <summary>
''' Builds the HTML help chapter on specification sheets. Each Friend Sub writes one section, and
''' the caller passes the body text to it ByRef. A Sub passes that same string to every modHelpHTML
''' and modHTML helper it calls, so the page's content follows the order of those calls. The
''' sections are an introduction, the preparation steps, the garment, sewing, pattern and costing
''' sheets, and templates. The module fields hold shared state: one image-file scratch name, the
''' image folder root, and the column span used by every bullet row. The global flag gbPrintDoc
''' changes the output at both ends: it adds the chapter heading at the start and the divider after
''' each section's final image.
''' </summary>
Module modSpecs

    ''' <summary>
    ''' Scratch holder for the full path of the image being placed. Every Sub overwrites it just
    ''' before each PlaceArticleImageBelow call, so its value between calls means nothing. Because
    ''' it is a module-level field, two calls running at the same time would share it.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Computed once, when the module is first initialized, from the value gsSystemPath has at that
    ''' moment; a later change to gsSystemPath is not picked up. The trailing backslash lets each
    ''' relative name start without one. For example, a system path of C:\App gives
    ''' C:\App\Help\Images\, and appending Specs\GarmentSpec.png gives
    ''' C:\App\Help\Images\Specs\GarmentSpec.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = modGlobals.gsSystemPath + "\Help\Images\"
    ''' <summary>
    ''' Kept as a string because it is passed as text to CreateBulletListRowHTML. Every bullet row
    ''' in this module uses this one value, so changing it changes the column span of every list in
    ''' the chapter.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the chapter's opening section. It has one short paragraph for each of the four sheet
    ''' kinds (garment, sewing, pattern and costing), each followed by one or two screenshots. The
    ''' Sub adds only headings, text rows and images, and no bullet lists, so it never uses
    ''' sColSpan.
    ''' </summary>
    Friend Sub SpecSheets(ByRef sBodyText As String)
        ' The level-one chapter title is written only when building the printable document. In the
        ' other mode the section begins at the H2 heading, so the chapter and section headings
        ' differ between the two outputs.
        If modGlobals.gbPrintDoc Then modHelpHTML.InsertHelpH1("Chapter 11: Specification Sheets", sBodyText)
        modHelpHTML.InsertHelpH2("Introduction to Specification Sheets", sBodyText)
        modHelpHTML.InsertHelpH3("Garment Specification Sheets", sBodyText)
        ' The text row is passed as a plain sentence with no markup. Any HTML characters placed in
        ' it would reach the helper unchanged, because this module does no escaping.
        modHelpHTML.InsertHelpRow("Garment Specification Sheets provide a table of tolerances and finished garment measurements.  Technical drawings with measurements can be saved with the spec sheet.  Templates have been provided as a place to start.  You can also create and save your own templates.", sBodyText)

        ' This is the pattern used for every image in the module: set sImageName, place the image
        ' with its caption, then add a divider. The divider keeps the next heading or image
        ' visually apart from this one.
        sImageName = sImagePath + "Learning\Specs\SpecsHome.png"
        ' The third argument is the caption shown with the image. Only the file path changes from
        ' one image to the next, which is why sImageName is reassigned each time.
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Specifications Sheets on the Cameo Home Screen")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' Screenshots for this Sub come from two subfolders, Learning\Specs and Specs, both under
        ' the same sImagePath root.
        sImageName = sImagePath + "Specs\GarmentSpec.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specifications")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Sewing Specification Sheets", sBodyText)
        modHelpHTML.InsertHelpRow("Sewing Specification Sheets provide a detailed list of all garment construction operations and sequencing as well as federal seam classifications for each operation.", sBodyText)

        ' The file names differ in letter case, for example sewingspec.png here and
        ' GarmentSpec.png above. They resolve as written on a case-insensitive file system such as
        ' the usual Windows one.
        sImageName = sImagePath + "Specs\sewingspec.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sewing Specifications")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Pattern Specification Sheets", sBodyText)
        modHelpHTML.InsertHelpRow("Pattern Specification Sheets - also called pattern cards or cutter's musts by the apparel industry - provide a detailed list of all patterns needed to create the style including lining, interfacing, etc. The quantity to be cut for each pattern, the material group, and the specific fabric can be specified.  Any cutting instructions such as cut face to face or right side up and miscellaneous instructions can be included. A list of needed trims, style images, and notes can also be added to the specification sheet.", sBodyText)

        sImageName = sImagePath + "Specs\patternspecs1.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Specifications")
        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "Specs\patternspecs2.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Trims Specifications")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' The costing paragraph is the last block of the section. The steps for building a cost
        ' sheet are written separately, in SpecsCosting.
        modHelpHTML.InsertHelpH3("Costing Sheets", sBodyText)
        modHelpHTML.InsertHelpRow("Cost sheets can be created in the Style Manager module.  The cost sheets incorporate both direct and indirect materials and labor cost, indirect expenses, and gross margin to provide an overall style cost.  Materials prices saved with materials records can be included in the cost sheet.", sBodyText)

        sImageName = sImagePath + "Specs\CostingSpec.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Costing Sheets")
        ' The divider after the section's last image is written only in print mode. In the other
        ' mode the section ends with the image. Every Sub in this module finishes this same way,
        ' so that rule must be kept when adding a section.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the ordered setup steps. Each step is an H3 heading, a one-item bullet block and a
    ''' screenshot, except step 4, which has two screenshots. The step numbers are literal text in
    ''' the headings, so inserting a step means renumbering every later heading by hand.
    ''' </summary>
    Friend Sub SpecsSteps(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Learning Specification Sheets", sBodyText)

        ' The heading text alone carries the step number; nothing else in the code counts or
        ' checks the sequence.
        modHelpHTML.InsertHelpH3("Step 1 - Create a Style Sheet", sBodyText)

        ' Each bullet block must be opened with CreateBulletListRowHTML and closed with
        ' EndBulletListRowHTML, with its items appended in between. Dropping either call would
        ' leave the list row unbalanced in the resulting HTML.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for each item rather than stored once. Every bullet
        ' therefore uses whatever colour that function returns at the moment of the call.
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "A style sheet created in Style Manager is required for all Specification and Cost Sheets.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Steps 1 to 3 show screens from the StyleMgr image folder, because the sheets they
        ' describe are built in other modules of the program.
        sImageName = sImagePath + "StyleMgr\stylesheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' The same open-item-close bracket is repeated for every step, so each step's text forms
        ' its own separate list row.
        modHelpHTML.InsertHelpH3("Step 2 - Create Material Sheets", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Material sheets create in Materials and Vendors are required for all Pattern and Cost Sheets.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "StyleMgr\materialsheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Material Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Step 3 - Create a Pattern Sheet", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "A pattern sheet created in Style Manager is required for all Pattern Specification Sheets.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "StyleMgr\patternsheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Step 4 - Create Specification Templates", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Create any desired Garment or Sewing Specification Templates prior to creating the specification sheets.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Step 4 shows two screenshots in a row, each with its own divider. SpecsTemplates later
        ' places these same two files again under different captions.
        sImageName = sImagePath + "Specs\templates1.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Templates")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' Both images here share the caption "Templates". Only the file path tells them apart.
        sImageName = sImagePath + "Specs\templates2.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Templates")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' Step 5 is the last step, so its screenshot takes the print-only trailing divider below.
        modHelpHTML.InsertHelpH3("Step 5 - Create Grading Size Ranges", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "A size range completed in the Grading module is required for all Garment Specification Sheets for graded styles.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Specs\sizeranges.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Size Ranges")
        ' The print-only divider closes the section, the same way SpecSheets ends.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the garment spec sheet section. It opens with a warning note, then a setup list of
    ''' seven items and a creation list of nine items. These are followed by five screenshots in
    ''' sequence, covering the sheet, a sample, opening a drawing, a drawing with measurements and
    ''' the report.
    ''' </summary>
    Friend Sub SpecsGarments(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Garment Specification Sheets", sBodyText)

        ' The note text already contains strong tags, so the helper receives HTML, not plain text.
        ' Any literal angle bracket added to this message would be read as markup.
        modHelpHTML.InsertHelpNoteHTML("<strong>To create a garment specification sheet for a graded style, the Style Sheet and Grading Size Range MUST be completed first.</strong>", sBodyText)

        modHelpHTML.InsertHelpH3("Garment Specification Sheet Setup", sBodyText)

        ' The setup list is one open-close bracket holding all seven items. Adding an item
        ' anywhere between the two calls keeps it in the same list row.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose Specification Sheets from the Cameo Home Screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the view, body type, garment type, and season to display in the Styles list box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Garment Specification Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the style number.  If a Specification Sheet exists for a particular style number, a blue plus sign will appear next to the Spec Sheet in the list box.  A red minus sign will appear if no garment spec sheet has been created for the style number.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If a size range has been specified for the style, it will appear in the Size Range box.  If no size range has been specified and you have created one or more size ranges in the Grading module, you can choose a size range from the drop down box.  If no size ranges exist, the garment  specification sheet will open with only one size.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If desired, select one or more templates from the list boxes.  If no templates are selected, the Specification Sheet will open with a blank form.", sBodyText)
        ' The item text itself stresses, in capitals, that deletion is permanent. No emphasis
        ' markup is used for it.
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete a Specification Sheet, select the style number from the list box on the left and press the Delete button.  This command CANNOT be undone.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\GarmentSpecs\SpecsSetup.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specification Sheet Setup")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Create Garment Specification Sheet", sBodyText)

        ' The second list starts a new bracket under its own heading, rather than continuing the
        ' setup list.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press the Next button and the Specification Sheet screen will appear.  The Specification Sheet consists of a grid with garment location descriptions, measurement tolerances and fields for entering finished garment measurements for each size in the size range.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To add a new description, press the Add button.  To delete a description, select the description and press the Delete button.  Add and delete descriptions, as needed. ", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the tolerance and the finished measurement at the specified garment location for each size in the range.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press Save to save changes to the Spec Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Three technical drawings in .png, .bmp, or .jpg can be saved and printed with the Specification Sheet.  To load a drawing, select the desired tab - Front, Back, or Details - and press the Open button.  Browse to the location where the file is located and select it to open it onto the Spec Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To print the Specification Sheet, press the Print button to open the Print Preview window.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create a report or export the Specification Sheet, press the Report button.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Report Editor will open.  Edit the report as desired.  Reports can be saved in the Cameo RPT and Adobe PDF formats", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press Done to return to the Cameo Home Screen.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' The five closing screenshots each follow the same set-path, place, divider sequence.
        ' Only the last one has its divider tied to gbPrintDoc.
        sImageName = sImagePath + "Learning\Specs\GarmentSpecs\SpecSheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specification Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' This image uses the same caption as the one before it, "Garment Specification Sheet",
        ' and differs only in file name.
        sImageName = sImagePath + "Learning\Specs\GarmentSpecs\SpecsSkirt.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specification Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "Learning\Specs\GarmentSpecs\OpenTech.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Add Technical Drawing")
        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "Learning\Specs\GarmentSpecs\SkirtTech.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Technical Drawing with Specifications")
        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "Learning\Specs\GarmentSpecs\SpecsReport.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Garment Specifications Report")
        ' The trailing divider is written in print mode only, as in the other sections.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the sewing spec sheet section. Unlike the garment section, its bullet text is split
    ''' into four separate list blocks, each placed between screenshots. In the resulting page,
    ''' instructions and images therefore alternate instead of all the text coming first.
    ''' </summary>
    Friend Sub SpecsSewing(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Sewing Specification Sheets", sBodyText)

        ' This note also carries strong markup inside the string. It begins with a space after the
        ' opening tag, which the helper receives exactly as written.
        modHelpHTML.InsertHelpNoteHTML("<strong> The Style Sheet MUST be completed prior to continuing with the Sewing Specifications Project.</strong>", sBodyText)

        modHelpHTML.InsertHelpH3("Sewing Specification Sheet Setup", sBodyText)

        ' The setup list has seven items and is closed before the first screenshot.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose Specification Sheets from the Cameo Home Screen to go to the Specification Sheet Setup.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose the Sewing Specification Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the view, body type, garment type, and season to display in the Styles list box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the style number and select one or more templates from the list boxes, if desired.  If a Sewing Specification Sheet exists for a particular style number, a blue plus sign will appear next to the style number.  A red minus sign will appear next to the style number if a sewing spec sheet has not been saved for the style.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Style Manager module ships with templates for many garment assembly operations.  These templates include collar, pants, pocket, skirt, sleeve, torso, and yoke.  You can also create and save your own templates.  See Templates.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete a Sewing Specification Sheet, select the style number from the list box on the left and press the Delete button.  This command CANNOT be undone.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press the Next button and the Sewing Specification Sheet screen will appear.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\SewingSpecs\SewingSpecSetup.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sewing Specifications Setup")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Create the Sewing Specification Sheet", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The creation list describes the grid's columns. It ends before the two screenshots that
        ' illustrate it.
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Sewing Specification Sheet consists of a grid with fields for entering the Step, Operation Description, and Seam Classification.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To enter a new step, type a number in the Step column.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter a description.  Descriptions can be selected from a drop down box in that field or typed in manually.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the federal stitch classification.  Federal stitch classifications can be selected from a drop down box in that field or typed in manually.  See the Appendix for a description of Federal Stitch Classifications.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press Save to save changes to the spec sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To add a new step, press the Add button.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\SewingSpecs\SewingSpecSheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sewing Specifications Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "Learning\Specs\SewingSpecs\SewingSelectSpec.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Choose Description")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' A one-item list opened on its own, so that the text about technical drawings sits
        ' between the description screenshot and the drawing screenshots.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Three technical drawings in PNG, BMP, or JPG can be saved and printed with the Specification Sheet.  To load a drawing, select the desired tab - Front, Back, or Details - and press the Open button.  Browse to the location where the file is located and select it to open it onto the Spec Sheet.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\SewingSpecs\OpenTech.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Add Technical Drawing")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' Both drawing screenshots share the caption "Add Technical Drawing" and differ only in
        ' file name.
        sImageName = sImagePath + "Learning\Specs\SewingSpecs\SkirtTech.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Add Technical Drawing")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' The last list, on printing and reports, comes right before the report screenshot that
        ' closes the section.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To print the Sewing Specification Sheet and drawings, press the Print button.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create a report or export the Specification Sheet, press the Report button.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Report Editor will open.  Edit the report as desired.  Reports can be saved in the Cameo RPT and Adobe PDF formats.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\SewingSpecs\SewingSpecsReport.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Sewing Specification Report")
        ' The print-only divider after the final image matches the ending of every other Sub in
        ' this module.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the pattern spec sheet section. It has a prerequisite note, then setup steps, a Next
    ''' step, a pattern-entry list, a trims list and a printing list, each followed by a screenshot.
    ''' There are six screenshots in all, each placed right after the list it illustrates.
    ''' </summary>
    Friend Sub SpecsPatterns(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Pattern Specification Sheets", sBodyText)

        ' The prerequisite note names two earlier projects and is wrapped in strong markup, like
        ' the notes in the other sections.
        modHelpHTML.InsertHelpNoteHTML("<strong> The Style Sheet and Material Sheet Projects MUST be completed prior to continuing with the Specifications Project.</strong>", sBodyText)

        modHelpHTML.InsertHelpH3("Pattern Sheet Setup", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create a pattern specification sheet, choose Specification Sheets from the Cameo Home Screen. The Specification Sheet Setup screen will appear.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose the Pattern Specification Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the view, body type, garment type, and season to display in the Styles list box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select desired Pattern Specification Sheet to create or edit from the Style list. If a pattern specification sheet exists for a style number, a plus sign will appear next to the style number.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete a pattern specification sheet, select the style number and press Delete. This command CANNOT be undone.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\PatternSpecs\SpecSetup.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Specifications Setup")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' This list has one item, kept apart from the setup list so that the setup screenshot
        ' appears before it and the sheet screenshot after it.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press Next when ready to create or edit a pattern specification sheet. The Pattern Specification Sheet screen will appear. The list of patterns for the selected style will be populated.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\PatternSpecs\PatternSpecsheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Specifications Screen")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Create the Pattern Sheet", sBodyText)

        ' The pattern-entry list, with twelve items, is the longest in the module. Two of its
        ' items contain inline markup.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To add patterns to the specification sheet, select a pattern from the list.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the appropriate material group and then select the specific material. ", sBodyText)
        ' The doubled quotes are Visual Basic's escape for a quote character inside a string. The
        ' helper therefore receives class="txt-dkred" with ordinary quotes, and the NOTE label
        ' carries that class.
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkred""><strong>NOTE:  </strong></span> Material groups and materials must first be created on the Materials and Vendors screen to be available here.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Set the quantity to cut for the selected pattern.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter any specific cutting instructions such as F/F (face to face) or RSU (right side up).", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter any specific fusing instructions.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter any comments or miscellaneous instructions.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "When data entry is complete, press the Add button to add the pattern to the list.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Repeat the process for each pattern.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If you need patterns from other styles, select the desired style number from the drop down list box.  Then, select and enter the patterns as desired.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete an entry, select the pattern in the list and press the Delete button. This command CANNOT be undone.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To add trims, click on the Trims tab.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\PatternSpecs\TrimsSpecSheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Trims Specifications Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' The trims list repeats the same NOTE markup in its item about pattern images. It also
        ' covers drawings, because this section has no separate drawings list.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the desired notion or trim from the list box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the quantity and the quantity units.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the size or width and the units if desired. Then, press the Add button.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter any comments or miscellaneous instructions.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete a trim, select it from the list of trims and press Delete.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Set the report date.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To include an image of the patterns saved with the style, make sure the Include patterns image check box is checked.", sBodyText)
        ' Same inline span and strong markup as the earlier NOTE. The label here differs only by
        ' having one space after the colon instead of two.
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "<span class=""txt-dkred""><strong>NOTE: </strong></span> Only an image of the patterns that were saved with the pattern sheet for the selected style number can be included. If you added patterns from multiple style numbers, they will not be included.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Three drawings in png, bmp, or jpg can be saved and printed with the Specification Sheet. ", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To load a drawing, select the desired tab - Front, Back, or Details - and press Open.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Browse to the location where the file is located and select it to open it onto the Pattern Spec Sheet.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\PatternSpecs\OpenSketch.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Add Fashion Sketch")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' The final list, with four items on printing, reports and returning home, precedes the
        ' report screenshot.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To print the Pattern Specification Sheet, press Print.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create a report or export the Pattern Specification Sheet, press the Report button.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Report Editor will open.  Edit the report as desired.  Reports can be saved in the Cameo RPT and Adobe PDF formats.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press Done return to the Cameo Home Screen.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\PatternSpecs\PatternSpecsReport.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Specifications Report")
        ' The divider after the last image is added in print mode only.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the costing sheet section. It has a prerequisite note, a setup list of five items, a
    ''' one-item Next step, and a creation list of twelve items. The three screenshots come between
    ''' these blocks and at the end.
    ''' </summary>
    Friend Sub SpecsCosting(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Costing Sheets", sBodyText)

        ' The prerequisite note uses the same strong-wrapped form as the other sections, so it
        ' reaches the helper as HTML.
        modHelpHTML.InsertHelpNoteHTML("<strong> A Style Sheet and Material Sheet MUST be completed prior to creating a Cost Sheet.</strong>", sBodyText)

        modHelpHTML.InsertHelpH3("Costing Sheet Setup", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose Specification Sheets from the Cameo Home Screen to go to the Specification Sheet Setup.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select Costing Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the view, body type, garment type, and season to display in the Styles list box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the desired Cost Sheet to create or edit from the Style list.  If a cost sheet exists for a style number, a blue plus sign will appear next to the style number.  A red minus sign will appear if a cost sheet has not been saved for the style.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete a cost sheet, select the style number in the list box and press the Delete button.  This command CANNOT be undone.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\Costing\SpecsCostingSetup.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Cost Sheet Setup")
        modHTML.InsertHelpImageDivider(sBodyText)

        ' This is a separate one-item block, so that the setup screenshot comes before it and the
        ' cost sheet screenshot after it.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press the Next button when ready to create  or edit a cost sheet.  The Cost Sheet screen will appear.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\Costing\SpecsCostingSheet.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Cost Sheet")
        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH3("Create the Costing Sheet", sBodyText)

        ' All the creation instructions, including those for labour, percentages, price updates,
        ' printing and reports, are held in one bracket ahead of the report screenshot.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the type - material, notion, or trim from the drop down box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "If material, notion, or trim records have been created, they will appear here.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Select the desired item.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the quantity, select the units, and enter or change the price as desired and press the Add button to add to the material list.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Material costs will update as you add items.", sBodyText)
        ' A single bullet holds the full list of labour categories as one sentence. No nested list
        ' is built for them.
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter the number of hours and price per hour for any or all of the following labor categories: Pattern Making, Fitting, Sample Making, Fabric Preparation, Layout, Cutting, Garment Assembly, and Finishing.  As you move through each of these categories, the sub total will be calculated automatically.  The Direct Labor field in the Cost Summary will also be updated.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter percentages for Indirect Labor and Indirect Costs in the Cost Summary, if desired.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Enter a percentage for the gross margin in the Cost Summary, if desired.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Wholesale Price will update automatically as values are entered or you may press the Calculate button at any time to update the Cost Sheet.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To print the Cost Sheet, press the Print button.  An HTML document will open in your default web browser.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create a report or export the Specification Sheet, press the Report button.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "The Report Editor will open.  Edit the report as desired.  Reports can be saved in the Cameo RPT and Adobe PDF formats", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath + "Learning\Specs\Costing\SpecsCostingReport.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Cost Sheet Report")
        ' The print-only divider follows the report screenshot, matching the other sections.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Writes the template section. It has one list of ten items, then two screenshots. The
    ''' screenshots reuse files that SpecsSteps already places, but with new captions, "Template
    ''' Selection" and "Template Creation". There is no prerequisite note and no H3 heading here.
    ''' </summary>
    Friend Sub SpecsTemplates(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Specification Templates", sBodyText)

        ' The whole section's text is one open-close bracket. Both screenshots follow it rather
        ' than being placed between the items.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Choose Specification Sheets from the Cameo Home Screen to go Specification Sheet Setup.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create garment or sewing specification sheet templates, choose Garment Specification Sheet or Sewing Specification Sheet on the Specification Setup screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press Templates on the Specification Sheet Setup screen.  The Template Setup screen will appear.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To create a new blank template, enter a name.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To edit a template, select the template name from the list box on the left.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To combine two or more existing templates into a new template, select two or more existing template names from the list box.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "To delete a template, select the template name from the list box and press the Delete button.  This command cannot be undone.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press the Next button.  The Create Specification Template screen will open.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Add and delete all desired template descriptions.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor, "Press the Done button when finished to return to the Specification Sheet Setup screen.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)


        ' The same file as step 4 in SpecsSteps. The captions are the only difference between the
        ' two places it appears.
        sImageName = sImagePath + "Specs\templates1.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Template Selection")
        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath + "Specs\templates2.png"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, "Template Creation")
        ' The divider after the last image appears only when gbPrintDoc is set, so the section
        ' ends the same way as every other Sub here.
        If modGlobals.gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)

    End Sub

End Module
