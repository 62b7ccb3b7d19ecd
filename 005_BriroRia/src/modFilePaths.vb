''' <summary>
''' Maps a collection or report type name to folder paths under the installation root in
''' gsSystemPath, and writes the results into ByRef arguments instead of returning them. Each path
''' ends with a backslash, so a caller can append a file name directly. Several report paths also
''' depend on shared state read at call time: the current body type and, for summaries, the garment
''' type in giGarmentType.
''' </summary>
Module modFilePaths
    ''' <summary>
    ''' Names are matched exactly. A name with no Case leaves sImagePath as the caller passed it, so
    ''' callers should preset it or check it afterwards.
    ''' </summary>
    Friend Sub GetCollectionsFilePath(ByVal sCollection As String, ByRef sImagePath As String)

        Select Case sCollection
            Case "MainStyles"
                'Drawing files
                sImagePath = gsSystemPath & "\Drawings\Collections\Main\"
            ' PMB01 and PMB02 resolve to the same historic folder, so drawings for both
            ' collections share one directory.
            Case "PMB01"
                'Drawing files
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\MainStyles\"
            Case "PMB02"
                'Drawing files
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\MainStyles\"
            Case "PMB03"
                'Drawing files
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\Foundation\"
            Case "PMB04"
                'Drawing files
                sImagePath = gsSystemPath & "\Drawings\Collections\Historic\Accessories\"
            ' From PMB05 on, collections sit directly under Collections rather than under
            ' Historic.
            Case "PMB05"
                sImagePath = gsSystemPath & "\Drawings\Collections\DecoTops\"
            Case "PMB06"
                sImagePath = gsSystemPath & "\Drawings\Collections\DecoSkirts\"
            Case "PMB07"
                sImagePath = gsSystemPath & "\Drawings\Collections\Asymmetrical\"
            Case "PMB08"
                sImagePath = gsSystemPath & "\Drawings\Collections\Ethnic\"
        End Select

    End Sub
    ''' <summary>
    ''' Fills the report folder and the image folder for one report type. sBodyType is read once
    ''' before the Select, so every body-type-dependent path in one call uses the same value. An
    ''' unmatched type leaves both ByRef arguments untouched.
    ''' </summary>
    Friend Sub GetReportsFilePath(ByVal sReportType As String, ByRef sReportPath As String, ByRef sImagePath As String)

        Dim sBodyType As String
        sBodyType = GetBodyTypeName()

        Select Case sReportType
            ' Summaries nest by body type and then by garment type, and keep their images in an
            ' Images subfolder of that same folder. For example, body type A and garment name B
            ' give gsSystemPath\Styles\Summaries\A\B\Images\ for images.
            Case "Summary"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\" & GetGarmentTypeName(giGarmentType) & "\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Summaries\" & sBodyType & "\" & GetGarmentTypeName(giGarmentType) & "\Images\"
            Case "Style"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Images\Sketches\" & sBodyType & "\"
            Case "Patterns"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Patterns\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Images\Patterns\" & sBodyType & "\"
            ' Style, MTF, Nests and Tech Drawing all write reports to the same Styles folder and
            ' differ only in where their images go, each split by body type.
            Case "MTF"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Images\MTF\" & sBodyType & "\"
            Case "Nests"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Images\Nests\" & sBodyType & "\"
            Case "Tech Drawing"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                'Image files
                sImagePath = gsSystemPath & "\TechDrawings\" & sBodyType & "\"
            ' Tables and Vendor set only sReportPath, so sImagePath keeps whatever value the
            ' caller passed in.
            Case "Tables"
                'HTML and XLS files
                sReportPath = gsSystemPath & "\Styles\Reports\Rule Tables\"
            Case "Vendor"
                'HTML and XLS files
                sReportPath = gsSystemPath & "\Styles\Reports\Vendors\"
            Case "Client"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Clients\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Reports\Clients\Photos\"
            Case "Material"
                'HTML, XLS, and DBF files
                sReportPath = gsSystemPath & "\Styles\Reports\Materials\"
                'Bitmap files
                sImagePath = gsSystemPath & "\Styles\Images\Swatches\"
            ' Stripe shares the Materials report folder with Material but uses its own image
            ' folder.
            Case "Stripe"
                'HTML, XLS, and DBF files
                sReportPath = gsSystemPath & "\Styles\Reports\Materials\"
                'Emf files
                sImagePath = gsSystemPath & "\Styles\Images\StripesPlaids\"
            Case "Spec"
                'HTML files
                sReportPath = gsSystemPath & "\Styles\Reports\Specs\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Images\Specs\"
            Case "Sewing Spec"
                sReportPath = gsSystemPath & "\Styles\Reports\SewingSpecs\"
                sImagePath = gsSystemPath & "\Styles\Images\SewingSpecs\"
            Case "Layout"
                sReportPath = gsSystemPath & "\Styles\Layouts\"
                'Image files
                sImagePath = gsSystemPath & "\Styles\Images\Layouts\" & sBodyType & "\"
            ' Charts put both reports and photos under a body-type folder, with photos one level
            ' deeper.
            Case "Chart"
                sReportPath = gsSystemPath & "\Charts\" & sBodyType & "\"
                sImagePath = gsSystemPath & "\Charts\" & sBodyType & "\Photos\"
        End Select

    End Sub

End Module
