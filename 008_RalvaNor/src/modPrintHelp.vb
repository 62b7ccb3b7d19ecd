' Builds a static HTML help page for the print screen as one string and writes it to the file
' named by gsPrintHelpHTML. GeneratePrintHelpHTML fills the module-level sBodyText from top to
' bottom: the document head, a heading row, then one section per print feature, and finally a
' separate footer table. Each section is a subheading row, a text row and one or more screenshot
' calls. Those calls reuse the module fields sImageName and sCaption, which are overwritten before
' every call, and take their folder from sImagePath. The file is opened only after the whole
' string is complete, so writing it is the last step.
Option Explicit On
Option Strict On

Imports DevExpress.XtraRichEdit
Imports System.IO
Imports System.Drawing.Imaging
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Export

''' <summary>
''' Holds the page text and the per-image arguments as module-level state shared by the single
''' Friend entry point, so the page can only be built by calling GeneratePrintHelpHTML as a whole.
''' </summary>
Module modPrintHelp

  ''' <summary>
  ''' Accumulates the whole HTML page; GeneratePrintHelpHTML starts it with a plain assignment
  ''' rather than an append, so a second call rebuilds the page from scratch instead of doubling it.
  ''' </summary>
  Private sBodyText As String
  ''' <summary>
  ''' Full path of the next screenshot, overwritten just before each PlaceHelpImageBelow call; it
  ''' carries no meaning between calls.
  ''' </summary>
  Private sImageName As String
  ''' <summary>
  ''' Caption paired with sImageName for the same call; like the path, it is reset for every image
  ''' rather than kept.
  ''' </summary>
  Private sCaption As String

  ''' <summary>
  ''' Initialised once, when the module is first used, from gsSystemPath, so that global must
  ''' already hold its final value by then; a later change to gsSystemPath does not reach this
  ''' field. The trailing backslash lets file names be appended directly, e.g. gsSystemPath &amp;
  ''' "\Help\Images\Print\" &amp; "PrintScaleBefore.png".
  ''' </summary>
  Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\Print\"

  ''' <summary>
  ''' Assembles the page in reading order and saves it to gsPrintHelpHTML. Nothing is written until
  ''' the string is finished, so an exception raised while building leaves any existing help file
  ''' untouched. Errors from opening or writing the file are not caught here and reach the caller.
  ''' </summary>
  Friend Sub GeneratePrintHelpHTML()

    ' The doctype must come first so browsers render the page in standards mode; assigning here
    ' also discards text left over from a previous run.
    sBodyText = "<!doctype html>" & vbCrLf
    sBodyText = sBodyText & "<html>" & vbCrLf
    sBodyText = sBodyText & "<head>" & vbCrLf
    sBodyText = sBodyText & "<title>Cameo Print Help</title>" & vbCrLf
    ' Asks Internet Explorer based renderers to use their newest document mode instead of a
    ' compatibility mode, so the stylesheet classes render as in current browsers.
    sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge,chrome=1" & Chr(34) & " >" & vbCrLf
    ' Declares UTF-8, which matches the encoding StreamWriter uses by default when the file is
    ' written at the end of this method.
    sBodyText = sBodyText & "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & " content=" & Chr(34) & "text/html; charset=utf-8" & Chr(34) & ">" & vbCrLf
    ' The href is relative, so printhelp.css is looked up in the same folder as the generated file
    ' at gsPrintHelpHTML; moving the HTML elsewhere without the stylesheet leaves the textHeader,
    ' textLabel and textData classes unstyled.
    sBodyText = sBodyText & "<link href=printhelp.css rel=" & Chr(34) & "stylesheet" & Chr(34) & " type=" & Chr(34) & "text/css" & Chr(34) & ">" & vbCrLf
    sBodyText = sBodyText & "</head>" & vbCrLf
    sBodyText = sBodyText & "<body>" & vbCrLf

    sBodyText = sBodyText & "<table>"                                                        'start table tag
    sBodyText = sBodyText & "<tr>" & vbCrLf                                                  'new row spanning 2 columns
    sBodyText = sBodyText & "<td colspan=" & Chr(34) & "2" & Chr(34) & ">" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textHeader" & Chr(34) & ">Cameo Print Help</div>" & vbCrLf       'main heading

    ' Inserts whatever markup modConstants.gsBlueDividerSM holds directly under the main heading,
    ' inside the same cell.
    sBodyText = sBodyText & modConstants.gsBlueDividerSM & vbCrLf
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' The first feature section has no gold divider above its subheading, because the blue divider
    ' under the heading already separates it; every later section starts with the gold divider
    ' instead.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Scale</div>" & vbCrLf                 'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' Help text is inserted as raw markup, so any '&', '<' or '>' added to these sentences must be
    ' written as HTML entities or the browser will read it as markup.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    ' Folder plus file name gives the full path handed on with the caption; the same two fields
    ' are reused for the "after" image that follows.
    sImageName = sImagePath & "PrintScaleBefore.png"
    sCaption = "Scale Patterns Before"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintScaleAfter.png"
    sCaption = "Scale Patterns After"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    ' Every later section repeats this pattern: a spacer div, the gold divider, another spacer and
    ' the subheading, all in one cell, followed by a separate row holding the description text.
    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Rotate Patterns</div>" & vbCrLf       'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' Describes the rotate behaviour in prose only; nothing here is tied to the actual rotate
    ' code, so the wording must be kept in step with the print screen by hand.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintRotateBefore.png"
    sCaption = "Rotate Patterns Before"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintRotateAfter.png"
    sCaption = "Rotate Patterns After"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Flip Patterns</div>" & vbCrLf         'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' Same two-row layout as the rotate section, followed by a before and an after screenshot
    ' call.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintFlipBefore.png"
    sCaption = "Flip Patterns Before"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintFlipAfter.png"
    sCaption = "Flip Patterns Afer"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">All to Black</div>" & vbCrLf          'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' This section has a single screenshot call, unlike the before/after pairs above, so sections
    ' need not have matching image counts.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintAlltoBlack.png"
    sCaption = "All to Black"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Line Width</div>" & vbCrLf            'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' Two screenshots follow, one for the normal and one for the bold line width; the medium
    ' setting mentioned in the text has no image of its own.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintLineWidthNormal.png"
    sCaption = "Line Width Normal"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintLineWidthBold.png"
    sCaption = "Line Width Bold"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Select Pattern</div>" & vbCrLf        'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' Plain description text; the colour and drag behaviour it mentions are stated here only as
    ' help wording.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">Click on a pattern to select it.  It will turn red when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintSelectPatterns.png"
    sCaption = "Select Pattern"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Select Page</div>" & vbCrLf           'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' A longer paragraph still goes into one textData div; the browser wraps it, so no manual line
    ' breaks are needed inside the literal.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintSelectPages.png"
    sCaption = "Select Page"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Set Up</div>" & vbCrLf                'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">The Print Setup button launches the properties screen for your printer driver. On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    ' Three consecutive calls share the caption "Printer Setup"; only the file name differs, so
    ' captions do not have to be unique.
    sImageName = sImagePath & "PrintSetupButton.png"
    sCaption = "Printer Setup"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintSetupScreen.png"
    sCaption = "Printer Setup"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintSetupLegal.png"
    sCaption = "Printer Setup"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Update Preview</div>" & vbCrLf        'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' The span carries two space-separated classes, both resolved from printhelp.css, to set the
    ' NOTE label apart inside the same div as the rest of the sentence.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">The update preview button will remove rows or columns of blank pages.  <span class=" & Chr(34) & "txt-dkred textBold" & Chr(34) & ">NOTE:  </span> Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintUpdatePreviewBefore.png"
    sCaption = "Update Print Preview"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sImageName = sImagePath & "PrintUpdatePreviewAfter.png"
    sCaption = "Update Print Preview"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Pop Up Menu</div>" & vbCrLf           'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    ' Text row for the pop up menu section, which is followed by one screenshot call.
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sImageName = sImagePath & "PrintPopUp.png"
    sCaption = "Pop Up Menu"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & modConstants.gsGoldDividerSM & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textLabel" & Chr(34) & ">Middle Mouse Button</div>" & vbCrLf   'subheading
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf                                                 'end table row 

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    sBodyText = sBodyText & "<div>&nbsp;</div>" & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textData" & Chr(34) & ">If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.</div>" & vbCrLf 'normal text
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf

    ' This image name has no "Print" prefix like the others, but it is still resolved inside the
    ' same print image folder through sImagePath.
    sImageName = sImagePath & "MiddleMouse.png"
    sCaption = "Middle Mouse Button"
    If sImageName <> "" Then Call modHelp.PlaceHelpImageBelow(sImageName, sCaption)                        'place images and text below with the specified padding

    ' Two empty filler rows add vertical space between the last screenshot and the footer before
    ' the content table is closed.
    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">&nbsp;</td>"
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td colspan=" & Chr(34) & "3" & Chr(34) & ">&nbsp;</td>"
    sBodyText = sBodyText & "</tr>" & vbCrLf

    sBodyText = sBodyText & "</table>"                                                       'end table tag

    ' The footer sits in a second, independent table so its layout does not depend on the columns
    ' of the content table above.
    sBodyText = sBodyText & "<table>" & vbCrLf
    sBodyText = sBodyText & "<tr>" & vbCrLf
    sBodyText = sBodyText & "<td>" & vbCrLf
    ' Whatever markup modConstants.gsGrayDividerSM holds separates the footer from the content
    ' above it.
    sBodyText = sBodyText & modConstants.gsGrayDividerSM & vbCrLf
    sBodyText = sBodyText & "<div class=" & Chr(34) & "textFooter" & Chr(34) & ">Copyright: 1995-Present Example Pattern Co.  All rights reserved.</div>" & vbCrLf 'copyright in footer
    sBodyText = sBodyText & "</td>" & vbCrLf
    sBodyText = sBodyText & "</tr>" & vbCrLf
    sBodyText = sBodyText & "</table>" & vbCrLf

    ' No line break is added after the closing tags; WriteLine below supplies the final line
    ' terminator after html.
    sBodyText = sBodyText & "</body>"
    sBodyText = sBodyText & "</html>"

    ' Passing False opens the file for overwrite, creating it if absent, so each run replaces the
    ' previous help page completely. If the folder of gsPrintHelpHTML does not exist, this
    ' constructor throws before the Try block, and no writer is left to dispose.
    Dim sw As StreamWriter = New StreamWriter(gsPrintHelpHTML, False)
    Try
      Dim line As String = sBodyText
      ' The whole page goes to disk in one call, so the file holds either the previous page or the
      ' new one, but never a half-built string from this method.
      sw.WriteLine(line)       'create our help html file
    Finally
      ' Disposing flushes the writer's buffer and closes the file handle even if WriteLine throws;
      ' without it the page could stay partly unwritten or the file could stay locked for the next
      ' run.
      sw.Dispose()
    End Try

  End Sub

End Module
