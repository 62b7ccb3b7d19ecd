' Builds the help page shown in the HTML help viewer and writes it to gsHelpHTML.
' GenerateIndexHelpHTML starts the page in the module-level sBodyText, hands that same string
' ByRef to the topic builder for the module code, then closes the page and saves it. The topic
' builders append rows, bullet lists and images. sBodyText, sImageName and sCaption are shared
' module fields, so each page build resets them before using them.
Imports System.IO

Partial Module modHelp

#Region "HTML View Help Constants"
    ''' <summary>
    ''' These paths are built from gsSystemPath once, when the module's fields are initialized, so a
    ''' later change to gsSystemPath does not change them.
    ''' </summary>
    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\Help.html"
    Friend gsSettingsHelpHTML As String = gsSystemPath & "\Contents\HTML\SettingsHelp.html"
    Friend gsArticleHTML As String = gsSystemPath & "\Contents\HTML\Article.html"
    Friend gsPrintHelpHTML As String = gsSystemPath & "\Contents\HTML\PrintHelp.html"
    Friend gsMeasHelpHTML As String = gsSystemPath & "\Contents\HTML\Measures.html"

    ''' <summary>
    ''' Ends with a backslash, so image names are appended straight to it.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    Private ReadOnly sCSSFile As String = "css\help.css"
    ''' <summary>
    ''' The column span given to the table heading and to every bullet-list row, so they line up
    ''' across the page's three columns.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Scratch state shared by every builder in the module; each build must reset these fields, or
    ''' values from the previous call carry over.
    ''' </summary>
    Private sBodyText, sImageName, sCaption As String

    Private ReadOnly sPrintImagePath As String = gsSystemPath & "\Help\Images\Print\"
#End Region

#Region "HTML Help Index"
    ''' <summary>
    ''' Starts the page with the head, logo and a blue-divided heading, then fills the body for the
    ''' help item under module code sModule. It closes the table and document, then overwrites the
    ''' help file.
    ''' </summary>
    Friend Sub GenerateIndexHelpHTML(ByVal sModule As String, ByVal sHelpItem As String)
        ' Cleared because sBodyText is a module field that keeps the last page; without this the
        ' new page would be appended to the old one.
        sBodyText = String.Empty
        InsertHTMLHeadHTML("Cameo Help", sCSSFile, sBodyText)
        PlaceLogoImageHTML(sBodyText)
        InsertTableHeadingHTML("Cameo Help", gsBlueDivider, sColSpan, sBodyText)

        ' Each topic builder gets sBodyText ByRef, so its parameter and this field are the same
        ' string and its additions land here.
        Select Case sModule

            Case "SysMgr"
                GetSysMgrHelpItem(sHelpItem, sBodyText)
            Case "Measures"
                GetMeasuresHelpItem(sHelpItem, sBodyText)
            Case "SM"
                GetStyleMgrHelpItem(sHelpItem, sBodyText)
            Case "Specs"
                GetSpecsHelpItem(sHelpItem, sBodyText)
            Case "GRD"
                GetGRDHelpItem(sHelpItem, sBodyText)
            Case "MTF"
                GetMTFHelpItem(sHelpItem, sBodyText)
            Case "LYT"
                GetLYTHelpItem(sHelpItem, sBodyText)
            Case "PRN"
                GetPrintHelpItem(sHelpItem, sBodyText)
            Case "PDS"
                GetPDSHelpItem(sHelpItem, sBodyText)
            Case "LIB"
                GetLibraryIndexHelpItem(sHelpItem, sBodyText)
            Case "LFL"
                GetLFLHelpItem(sHelpItem, sBodyText)
            Case "RPT"
                GetReportEditorHelpItem(sHelpItem, sBodyText)
            ' Any unrecognised module code, including an empty one, falls back to the welcome
            ' prompt and image.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                sImageName = sImagePath & "CameoWelcome.png"
                PlaceHelpImageBelow(sImageName, "")
        End Select

        ' The order matters: the table opened by the heading is closed first, then the footer is
        ' added, and only then is the document ended.
        EndHTMLTableHTML(sBodyText)

        InsertHelpFooterHTML(sBodyText)

        EndHTMLDoc(sBodyText)

        ' False means the file is overwritten rather than appended to, and the Using block
        ' disposes the writer so the text is flushed to disk.
        Using objWriter As StreamWriter = New StreamWriter(gsHelpHTML, False)
            objWriter.WriteLine(sBodyText)
        End Using
    End Sub

#End Region

#Region "Line for Line Help Text"
    ''' <summary>
    ''' Appends the Line for Line topic named by sHelpItem. Each case places all but its last image
    ''' at once and leaves the last one in sImageName and sCaption for the single call after End
    ''' Select.
    ''' </summary>
    Friend Sub GetLFLHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        ' Reset so that an item matching no case gets empty image and caption values at the final
        ' call, not ones left over from an earlier page.
        sImageName = ""
        sCaption = ""

        ' The heading uses the raw item text, so it is written even when no case below matches.
        InsertHelpH1(sHelpItem, sBodyText)

        Select Case sHelpItem

            ' Several item names lead to the same topic, so links from different help lists share
            ' one page.
            Case "Tech Drawings", "Technical Drawings", "Flats"
                InsertHelpRow("Technical drawings or flats can be saved with a Style Sheet or Specification Sheet.", sBodyText)

                ' Opens a bullet-list row spanning sColSpan columns; it must be matched by
                ' EndBulletListRowHTML before the next image is placed.
                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "To save a technical drawing to a style sheet or specification sheet, press the Open button on the Tech Drawing or Front View tab to select the desired image.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "File formats include the Windows BMP, JPG, and PNG formats.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "To remove a technical drawing, press the Clear button on the Tech Drawing tab.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Technical drawings can be created and edited in the Line for Line module.  See the topic Line for Line for details.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' Unlike the later cases, this name has no leading backslash.
                sImageName = sImagePath & "LFL\SsTech.png"
                sCaption = "Tech Drawing on Style Sheet"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Not placed here; the final call after End Select places this image.
                sImageName = sImagePath & "LFL\SpecTech.png"
                sCaption = "Tech Drawing on Specification Sheet"

            Case "Line for Line", "Create Tech Drawings"
                InsertHelpRow("Technical drawings, flats, and floats can be created and edited in the Line for Line module.", sBodyText)
                InsertHelpRow("See Line for Line in Learning Cameo for instructions.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Line for Line can automatically generate thousands of technical drawings for women, men, and children.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Garment types include blouses, shirts, dresses, jackets, jumpsuits, pants, skirts, foundation, activewear, swimwear, and accessories.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Garment components include bodices, sleeves, collars, darts, pockets and other details.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns generated and saved from the Fit Garments module and the Pattern Libraries will also be saved with their technical drawings - the front and back images seen in the lower right corner of any of the garment screens.  These drawings can also be edited in the Line for Line Editor.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Save the technical drawing in the Line for Line Editor to an AutoCAD formatted DXF file and open and further edit the drawing in programs such as Corel Draw or Adobe Illustator.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Save the technical drawing to a PNG file in the Line for Line Editor and open in art programs such as Paint or Snag It.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "The front and back drawings will be saved into two separate files with FRONT and BACK appended to the file name you entered.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "When opened directly into the Editor, they will be merged into one drawing window.  They can be edited and saved separately, if desired.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                ' sImagePath already ends in a backslash, so this produces a doubled separator
                ' before LFL.
                sImageName = sImagePath & "\LFL\LFLHome.png"
                sCaption = "Line for Line on Cameo Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "\HomeScreens\LFLHome.png"
                sCaption = "Line for Line Home Screen"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "\LFL\LFLGarmentsDropDown.png"
                sCaption = "Line for Line Garment Types"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "\LFL\LFLFolders.png"
                sCaption = "Line for Line Folders"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Last image for this topic, placed by the call after End Select.
                sImageName = sImagePath & "\LFL\LFLLibraries.png"
                sCaption = "Technical Drawings in Libraries"

            Case "Edit Tech Drawings", "Line for Line Editor"
                InsertHelpRow("The front and back technical drawings automatically generated in Line for Line can be further edited in the Line for Line Editor.", sBodyText)

                InsertHelpRow("The Specification Tool found in the Create menu in the Line for Line Editor can be used to add dimensions to technical drawings for placement in Specification Sheets.", sBodyText)

                sImageName = sImagePath & "\LFL\LFLEditor.png"
                sCaption = "Editing Technical Drawings in Line for Line Editor"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' Left for the final call, which places it after the editor screenshot.
                sImageName = sImagePath & "\LFL\LFLSpecs.png"
                sCaption = "Adding Specifications"

            Case "Croquis"
                InsertHelpRow("Full size male, female, and child croquis figures ship with Cameo.  You can open or merge these croquis with your technical drawings to aid in editing the technical drawings.  The croquis are stored in the Tech Drawings folders.", sBodyText)

                sImageName = sImagePath & "\LFL\LFLCroquis.png"
                sCaption = "Croquis"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The folders image is shared with the Line for Line topic and is placed by the
                ' final call.
                sImageName = sImagePath & "\LFL\LFLFolders.png"
                sCaption = "Line for Line Folders"
            ' The bullet text here repeats two bullets from the Line for Line topic, so a change
            ' to either wording must be made in both places.
            Case "File Formats"
                InsertHelpRow("Line for Line can save technical drawings to the Cameo TDR, DXF, and PNG file formats.", sBodyText)

                CreateBulletListRowHTML(sColSpan, sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Save the technical drawing in the Line for Line Editor to an AutoCAD formatted DXF file and open and further edit the drawing in programs such as Corel Draw or Adobe Illustator.", sBodyText)

                AppendBulletItemHTMLArrow(GetArrowColor(), "Save the technical drawing to a PNG file in the Line for Line Editor and open in art programs such as Paint or Snag It.", sBodyText)

                EndBulletListRowHTML(sBodyText)

                sImageName = sImagePath & "\LFL\LFLFileFormats.png"
                sCaption = "Line for Line File Formats"
                PlaceHelpImageBelow(sImageName, sCaption)

                sImageName = sImagePath & "\LFL\techincoreldraw.png"
                sCaption = "Edit Technical Drawings in Corel Draw"
                PlaceHelpImageBelow(sImageName, sCaption)

                ' The Paint screenshot is placed last, after the file-format and Corel Draw
                ' images.
                sImageName = sImagePath & "\LFL\techinpaint.png"
                sCaption = "Edit Technical Drawings in Windows Paint"
        End Select

        ' Places the image each case left pending; for an unmatched item it receives the empty
        ' values set at the top.
        PlaceHelpImageBelow(sImageName, sCaption)

    End Sub

#End Region

End Module
