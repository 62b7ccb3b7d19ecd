Module modGuide
    Dim sBodyText As String
    Dim sCSSFile As String

    ''' <summary>
    ''' Builds the whole guide page in sBodyText, then writes it to gsArticleHTML in one step.
    ''' </summary>
    Friend Sub CreateHelpGuide()

        Try

            ' sBodyText is shared by every article routine in this module, so it must be emptied
            ' first or a second run would add a whole second document after the first.
            sBodyText = String.Empty  'Reset the book file

            ' Set before the header and articles are added, so the value is already in place while
            ' they run.
            gbPrintDoc = True    'Marked as printable immediately - turn off as required

            'READ: This is the article and Table of Contents.

            'Set the CSS stylesheet file that controls the display of core headings and article text
            sCSSFile = "css\helpprintdoc.css"

            'Write out the HTML document header - core inserts for which CSS used
            InsertArticleTableHeadingHTML("", sCSSFile, sBodyText)

            'Write out the measures' articles
            CameoHelpGuide()

            ' The table is closed before the body and html, so these two calls must stay in this
            ' order.
            EndHTMLTableHTML(sBodyText)  'End TOC Table

            EndHTMLDoc(sBodyText)  'End body and html structure

            'The stream is the disk file
            Using tw As New IO.StreamWriter(gsArticleHTML, False)  'False means overwrite the file each time  

                ' The file is only opened once the page is fully built, so an error while building
                ' leaves the existing file as it was.
                tw.WriteLine(sBodyText)

            End Using


        Catch ex As Exception
            ' Errors are reported under this method's name rather than rethrown, so the caller
            ' gets no sign that the guide was not written.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    Friend Sub CameoHelpGuide()

    End Sub

    ''' <summary>
    ''' Articles go into the guide in call order: the CAD tutorials first, then the lessons, then
    ''' the projects.
    ''' </summary>
    Private Sub CameoProjects()

        ProjectsGuideIntro(sBodyText)

        CADTutorialsIntro(sBodyText)

        CAD1ClickSnap(sBodyText)        'CAD Tutorial 1 project

        CAD2DirectDistance(sBodyText)   'CAD Tutorial 2 project

        CAD3Select(sBodyText)       'CAD Tutorial 3 project

        CAD4Measure(sBodyText)          'CAD Tutorial 4 project

        CAD5Zooms(sBodyText)            'CAD Tutorial 5 project

        CAD6Group(sBodyText)            'CAD Tutorial 6 project

        CAD7Align(sBodyText)            'CAD Tutorial 7 project

        CAD8Copy(sBodyText)             'CAD Tutorial 8 project

        CAD9Intersect(sBodyText)        'CAD Tutorial 9 project

        CAD10Locate(sBodyText)          'CAD Tutorial 10 project

        CAD11Mirror(sBodyText)          'CAD Tutorial 11 project

        CAD12MovePoints(sBodyText)      'CAD Tutorial 12 project

        CAD13Offset(sBodyText)          'CAD Tutorial 13 project

        CAD14Rotate(sBodyText)          'CAD Tutorial 14 project

        CAD15Scale(sBodyText) 'CAD Tutorial 15 project

        CAD16Scissors(sBodyText)

        PDSLesson0(sBodyText)  'Projects Intro

        PDSLesson1(sBodyText)   'Lesson 1

        PDSLesson2(sBodyText)   'Lesson 2

        PDSLesson3(sBodyText)   'Lesson 3

        PDSLesson4(sBodyText)   'Lesson 4

        PDSLesson5(sBodyText)   'Lesson 5

        PDSLesson6(sBodyText)   'Lesson 6

        PDSLesson7(sBodyText)   'Lesson 7

        PDSLesson8(sBodyText)   'Lesson 8

        PDSLesson9(sBodyText)   'Lesson 9

        PDSLesson10(sBodyText)  'Lesson 10

        PDSLesson11(sBodyText)  'Lesson 11

        PDSLesson12(sBodyText)  'Lesson 12

        PDSLesson13(sBodyText)  'Lesson 13

        PDSLesson14(sBodyText)  'Lesson 14

        PDSLesson15(sBodyText) 'Lesson 15

        PLProject1(sBodyText)  'LibraryMgr

        LFLProject1(sBodyText)  'LFL1

        LFLProject2(sBodyText)  'LFL2

        LFLProject3(sBodyText)  'LFL3

        SMProject1(sBodyText)  'SM1

        SMProject2(sBodyText)  'SM2

        SMProject3(sBodyText)  'SM3

        MTFProject1(sBodyText)  'MTF1

        MTFProject2(sBodyText)  'MTF2

        GRDProject1(sBodyText)  'GRD1

        GRDProject2(sBodyText)  'GRD2

        GRDProject3(sBodyText)  'GRD3

        GRDProject4(sBodyText)  'GRD4

        GRDProject5(sBodyText)  'GRD5

        GRDProject6(sBodyText)  'GRD6

        GRDProject7(sBodyText)  'GRD7

        GRDProject8(sBodyText)  'GRD8

        GRDProject9(sBodyText)  'GRD9

        GRDProject10(sBodyText)  'GRD10

        GRDProject11(sBodyText)  'GRD11

        GRDProject12(sBodyText)  'GRD12

        LYTProject1(sBodyText)   'LYTMaster

        LYTProject2(sBodyText)   'LYTRuler


    End Sub

    ''' <summary>
    ''' Call order sets article order, so the TitlePage text comes after the fit and support
    ''' article.
    ''' </summary>
    Private Sub CameoMeasuringGuide()

        'Cameo measuring is an essential part of the program. While Cameo can also design furniture the intended purposes in Cameo are to take customer drawings, casework designs, and measurements/photographs of installed casework. From doing these three things the Cameo architect would be able to create designs for new casework or to replace or improve and existing installation.


        MeasGuideIntro(sBodyText) 'Measuring intro

        MeasuresIntroGuide(sBodyText) 'Outline standards here

        MarkBodyArticle(sBodyText)  'Measuring Sequence


        GuideMeasuresArticle(sBodyText)

        GetFitSupportGuide(sBodyText)

        'Cameo architect training and support articles helping users design casework to the right specification for their kitchens. This is the heart of Cameo Vision - help us help you design your projects reliably with less effort. If you get stuck troubleshooting design and install issues this guide is here to help.


        TitlePage(sBodyText)

    End Sub

End Module
