''' <summary>
''' Builds an HTML help guide by collecting markup in the module-level sBodyText buffer and writing
''' it to the file named by gsArticleHTML. CreateHelpGuide clears the buffer and adds the heading.
''' It then calls CameoHelpGuide, closes the table and the document, and writes the result out.
''' CameoProjects and CameoMeasuringGuide pass the same buffer to section helpers in a fixed order.
''' </summary>
Module modGuide

#Region " Help Guide"
    Dim sBodyText As String
    Dim sCSSFile As String

    Friend Sub CreateHelpGuide()
        Try
            ' The buffer is shared at module level, so clearing it keeps text from an earlier run
            ' out of this file.
            sBodyText = String.Empty
            gbPrintDoc = True
            sCSSFile = "css\helpprintdoc.css"

            ' The heading must go in first, with the stylesheet path, before any section text and
            ' before the table and document are closed.
            InsertArticleTableHeadingHTML(String.Empty, sCSSFile, sBodyText)

            CameoHelpGuide()
            EndHTMLTableHTML(sBodyText)
            EndHTMLDoc(sBodyText)

            ' Passing False for append overwrites any existing file rather than adding to it. The
            ' Using block closes the writer even if the write throws.
            Using outfile As New System.IO.StreamWriter(gsArticleHTML, False)
                Dim text As String = sBodyText
                outfile.WriteLine(text)
            End Using
        Catch ex As Exception
            ' The method name and exception go to GeneralError, so a failure here is reported
            ' there and does not reach the caller.
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub
#End Region

#Region " CAMEO Help Guide"
    Friend Sub CameoHelpGuide()
    End Sub
#End Region

#Region "Projects"
    ''' <summary>
    ''' The sections are added to the buffer in call order, so this order sets their order in the
    ''' output.
    ''' </summary>
    Private Sub CameoProjects()
        'Opening Lesson
        ProjectsGuideIntro(sBodyText)
        CADTutorialsIntro(sBodyText)
        CAD1ClickSnap(sBodyText)
        CAD2DirectDistance(sBodyText)
        CAD3Select(sBodyText)
        CAD4Measure(sBodyText)
        CAD5Zooms(sBodyText)
        CAD6Group(sBodyText)
        CAD7Align(sBodyText)
        CAD8Copy(sBodyText)
        CAD9Intersect(sBodyText)
        CAD10Locate(sBodyText)
        CAD11Mirror(sBodyText)
        CAD12MovePoints(sBodyText)
        CAD13Offset(sBodyText)
        CAD14Rotate(sBodyText)
        CAD15Scale(sBodyText)
        CAD16Scissors(sBodyText)
        'PDS Project
        PDSLesson0(sBodyText)
        PDSLesson1(sBodyText)
        PDSLesson2(sBodyText)
        PDSLesson3(sBodyText)
        PDSLesson4(sBodyText)
        PDSLesson5(sBodyText)
        PDSLesson6(sBodyText)
        PDSLesson7(sBodyText)
        PDSLesson8(sBodyText)
        PDSLesson9(sBodyText)
        PDSLesson10(sBodyText)
        PDSLesson11(sBodyText)
        PDSLesson12(sBodyText)
        PDSLesson13(sBodyText)
        PDSLesson14(sBodyText)
        PDSLesson15(sBodyText)
        'Part Library Project
        PLProject1(sBodyText)
        'Layer Filter Lesson Project
        LFLProject1(sBodyText)
        LFLProject2(sBodyText)
        LFLProject3(sBodyText)
        'Setting Styles Lesson Project
        SMProject1(sBodyText)
        SMProject2(sBodyText)
        SMProject3(sBodyText)
        'Motion Transportation Factors Project
        MTFProject1(sBodyText)
        MTFProject2(sBodyText)
        'Graphics Data Base Lesson Project
        GRDProject1(sBodyText)
        GRDProject2(sBodyText)
        GRDProject3(sBodyText)
        GRDProject4(sBodyText)
        GRDProject5(sBodyText)
        GRDProject6(sBodyText)
        GRDProject7(sBodyText)
        GRDProject8(sBodyText)
        GRDProject9(sBodyText)
        GRDProject10(sBodyText)
        GRDProject11(sBodyText)
        GRDProject12(sBodyText)
        'Layout Project
        LYTProject1(sBodyText)
        LYTProject2(sBodyText)
    End Sub
#End Region

#Region " CAMEO Measuring Guide"
    Private Sub CameoMeasuringGuide()
        'Measuring Guide Intro
        MeasGuideIntro(sBodyText)
        MeasuresIntroGuide(sBodyText)

        MarkBodyArticle(sBodyText)
        GuideMeasuresArticle(sBodyText)
        GetFitSupportGuide(sBodyText)

        ' TitlePage is called last, so its text follows the measuring articles in the buffer.
        TitlePage(sBodyText)
    End Sub

#End Region

End Module
