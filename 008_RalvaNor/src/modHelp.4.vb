' Builds the help text for each topic in the specification-sheet chapter. It appends a heading and
' content rows to the caller's body string, then picks one or two images with captions. The choice
' is held in the shared module-level variables sImageName and sCaption, which the closing call
' hands to PlaceHelpImageBelow. Topics with two images place the first inside their Case and then
' overwrite the variables with the second, which the closing call places. Topic names that match
' no Case get a centered prompt and the welcome image instead.
Partial Module modHelp

#Region "Specifications Solutions Help Items"
    ''' <summary>
    ''' sBodyText is passed ByRef and only grows, since every Insert and Append helper receives it.
    ''' The caller's string is therefore extended in place rather than replaced. sHelpItem must
    ''' equal one of the Case labels below, or the topic falls through to Case Else.
    ''' </summary>
    Friend Sub GetSpecsHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
        'this subroutine builds the topic for each help chapter item
        sImageName = ""
        sCaption = ""
        ' The heading is written before the Select, so every topic starts with its own name as the
        ' H1, including unknown names that end in Case Else.
        InsertHelpH1(sHelpItem, sBodyText)
        Select Case sHelpItem
            Case "Specification Sheets"
                ' Chr(34) supplies the double quotes around the class attribute value. This yields
                ' a textHelpLabel span for the bold lead-in, followed by the same paragraph text
                ' that the individual topic pages repeat.
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Garment Specification Sheets</span> provide a table of garment tolerances and finished garment measurements.  Technical drawings with measurement specifications can be saved with the specification sheet.", sBodyText)
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Sewing Specification Sheets</span> provide a detailed list of all garment construction operations and sequencing as well as federal seam classifications for each operation.", sBodyText)
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Pattern Specification Sheets</span> also called pattern cards or cutter's musts by the apparel industry - provide a detailed list of all patterns needed to create the style including lining, interfacing, etc.  The quantity to be cut for each pattern, the material group, and the specific fabric can be specified.  Any cutting instructions such as cut face to face or right side up and miscellaneous instructions can be included.  A list of needed trims, style images, and notes can also be added to the specification sheet.", sBodyText)
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Cost sheets</span> incorporate both direct and indirect materials and labor cost, indirect expenses, and gross margin to provide an overall style cost.", sBodyText)
                InsertHelpRow("All specification sheets can be accessed from the Cameo Home screen.", sBodyText)
                ' sImagePath is joined by plain concatenation, so it must already end with a path
                ' separator. For example, a prefix of "Help\" gives
                ' "Help\Specs\CameoSpecHome.png", while "Help" would give
                ' "HelpSpecs\CameoSpecHome.png".
                sImageName = sImagePath & "Specs\CameoSpecHome.png"
                sCaption = "Specification Sheets on Cameo Home Screen"
            Case "Garment Specifications"
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Garment Specification Sheets</span> provide a table of garment tolerances and finished garment measurements.  Technical drawings with measurement specifications can be saved with the specification sheet.", sBodyText)
                InsertHelpRow("See Garment Specs in Learning Cameo for instructions.", sBodyText)
                sImageName = sImagePath & "Specs\GarmentSpec.png"
                sCaption = "Garment Specification Report"
            Case "Pattern Specifications"
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Pattern Specification Sheets</span> also called pattern cards or cutter's musts by the apparel industry - provide a detailed list of all patterns needed to create the style including lining, interfacing, etc.  The quantity to be cut for each pattern, the material group, and the specific fabric can be specified.  Any cutting instructions such as cut face to face or right side up and miscellaneous instructions can be included.  A list of needed trims, style images, and notes can also be added to the specification sheet.", sBodyText)
                InsertHelpRow("See Pattern Specs in Learning Cameo for instructions.", sBodyText)
                sImageName = sImagePath & "Specs\PatternSpecs1.png"
                sCaption = "Pattern Specifications"
                ' The first image is placed here because the next two lines reuse the same
                ' variables. Without this call, only the trim image would reach the final
                ' placement.
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "Specs\PatternSpecs2.png"
                sCaption = "Trim Specifications"
            Case "Sewing Specifications"
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Sewing Specification Sheets</span> provide a detailed list of all garment construction operations and sequencing as well as federal seam classifications for each operation.", sBodyText)
                InsertHelpRow("See Sewing Specs in Learning Cameo for instructions.", sBodyText)
                sImageName = sImagePath & "Specs\SewSpec.png"
                sCaption = "Sewing Specifications Sheet"
            ' Two different topic names lead to the same cost sheet content.
            Case "Costing", "Cost Sheets"
                InsertHelpRow("<span class=" & Chr(34) & "textHelpLabel" & Chr(34) & ">Cost sheets</span> incorporate both direct and indirect materials and labor cost, indirect expenses, and gross margin to provide an overall style cost.", sBodyText)
                InsertHelpRow("See Cost Sheets in Learning Cameo for instructions.", sBodyText)
                sImageName = sImagePath & "Specs\CostingSpec.png"
                sCaption = "Cost Sheet"
            Case "Templates", "Spec Templates"
                InsertHelpRow("The Style Manager module ships with templates for most garment types.  You can mix and match templates and add and delete template items to create custom templates for your spec sheets.", sBodyText)
                InsertHelpRow("See Templates in Learning Cameo for instructions.", sBodyText)
                sImageName = sImagePath & "Specs\Templates1.png"
                sCaption = "Template Selection"
                ' Same two-image pattern as Pattern Specifications: the selection image is placed
                ' now, and the creation image is left for the final call.
                PlaceHelpImageBelow(sImageName, sCaption)
                sImageName = sImagePath & "Specs\Templates2.png"
                sCaption = "Template Creation"
            ' This topic sets no image, so the final placement receives the empty strings set at
            ' the top of the sub.
            Case "Federal Stitch Types"
                InsertHelpRow("There are seven basic classes of stitches identified by the Federal Specifications Board.  These classes are:", sBodyText)
                InsertHelpH3("100 Single Thread Chainstitch", sBodyText)
                ' Each bullet list is opened with CreateBulletListRowHTML and must be closed with
                ' EndBulletListRowHTML before the next heading is written, so the list rows do not
                ' nest into the following section. The 200 and 700 classes are written as headings
                ' only, with no list after them.
                CreateBulletListRowHTML(sColSpan, sBodyText)
                ' GetArrowColor is called again for every bullet rather than once per list.
                AppendBulletItemHTMLArrow(GetArrowColor, "101 Single Thread Chainstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "103 Single Thread Blindstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "104 Saddle(Stitch)", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpH3("200 Hand(Stitches)", sBodyText)
                InsertHelpH3("300 Lockstitch", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "301 Lockstitch(-Hook and Bobbin)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "304 Zig Zag Lockstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "306 Blind(Lockstitch)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "313 Blind(Lockstitch)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "314 Blind(Lockstitch)", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpH3("400 Multi-Thread Chainstitch", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "401 Two Thread Chainstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "402 Cording(Stitch)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "404 Zig Zag Chainstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "406 Coverseam(Stitch)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "407 Coverseam Elastic Stitch", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpH3("500 Overedge and Safety Stitches", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "501 Break Open Seaming (no purl, 1 thread)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "502 Bag Seams (no purl, 2 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "503 Serging and Blindhemming (purl on edge, 2 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "504 Serging (purl on edge, 3 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "505 Serging (double purl, 3 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "512 Seaming Stitch - Mock Safety (purl on edge, 4 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "514 Seaming Stitch (long upper looper, 4 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "515 Safety Stitch (4 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "516 Safety Stitch (5 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "519 Safety Stitch (6 threads)", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "521 Hosiery Stitch (3 threads)", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpH3("600 Coverstitches", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "602 Coverstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "605 Coverstitch", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "607 Flat Seam Stitch", sBodyText)
                EndBulletListRowHTML(sBodyText)
                InsertHelpH3("700 Single Thread Lockstitches", sBodyText)
            ' Any name not matched above, including an empty string, lands here.
            Case Else
                InsertCenteredLineHTML("Please select a help item from list on the left.", sBodyText)
                sImageName = sImagePath & "CameoWelcome.png"
                ' The caption is cleared on purpose so the welcome image appears without caption
                ' text.
                sCaption = ""
        End Select
        ' The single placement after the Select handles each topic's last chosen image. For
        ' two-image topics, this is the second image, because the first was already placed inside
        ' the Case.
        PlaceHelpImageBelow(sImageName, sCaption)
    End Sub
#End Region

End Module
