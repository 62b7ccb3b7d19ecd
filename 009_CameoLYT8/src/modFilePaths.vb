' Turns the current body type and a report or pattern kind into folders under gsSystemPath.
' GetReportsFilePath and GetDOCXPath return their paths through ByRef arguments.
' GetPatternFilePath instead writes the shared globals gsFilePath and gsFileExt for other code to
' read. The same mapping from udtGlobal.BodyType to a folder name appears in both body-aware
' routines.
Option Explicit On

Module modFilePaths


    Friend Sub GetReportsFilePath(ByVal sReportType As String, ByRef sReportPath As String, ByRef sImagePath As String)

        Dim sBodyType As String = ""

        ' Any body type other than these three leaves sBodyType empty, so body-specific paths end
        ' in a doubled backslash.
        Select Case udtGlobal.BodyType
            Case BodyTypeNum.Men
                sBodyType = "Men"
            Case BodyTypeNum.Children
                sBodyType = "Children"
            Case BodyTypeNum.Women
                sBodyType = "Women"
        End Select

        ' Matching is exact and case-sensitive, and an unknown type leaves both ByRef arguments as
        ' the caller passed them. Example: Women with "Spec" gives
        ' gsSystemPath\Styles\Reports\Specs\ and gsSystemPath\Styles\Images\Specs\Women\.
        Select Case sReportType

            ' Style, MTF, Nests and Tech Drawing all share the Styles report folder and differ
            ' only in their image folder.
            Case "Style"
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                sImagePath = gsSystemPath & "\Styles\Images\Sketches\" & sBodyType & "\"

            Case "Patterns"
                sReportPath = gsSystemPath & "\Styles\Reports\Patterns\"
                sImagePath = gsSystemPath & "\Styles\Images\Patterns\" & sBodyType & "\"

            Case "MTF"
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                sImagePath = gsSystemPath & "\Styles\Images\MTF\" & sBodyType & "\"

            Case "Nests"
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                sImagePath = gsSystemPath & "\Styles\Images\Nests\" & sBodyType & "\"

            Case "Tech Drawing"
                sReportPath = gsSystemPath & "\Styles\Reports\Styles\"
                sImagePath = gsSystemPath & "\TechDrawings\" & sBodyType & "\"

            ' Tables, Vendor and Costing set no image path, so sImagePath keeps whatever value the
            ' caller passed in.
            Case "Tables"
                sReportPath = gsSystemPath & "\Styles\Reports\RuleTables\"

            Case "Vendor"
                sReportPath = gsSystemPath & "\Styles\Reports\Vendors\"

            ' Client, Material and Stripe image folders are not split by body type.
            Case "Client"
                sReportPath = gsSystemPath & "\Styles\Reports\Clients\"
                sImagePath = gsSystemPath & "\Styles\Reports\Clients\Photos\"

            Case "Material"
                sReportPath = gsSystemPath & "\Styles\Reports\Materials\"
                sImagePath = gsSystemPath & "\Styles\Images\Swatches\"

            Case "Stripe"
                sReportPath = gsSystemPath & "\Styles\Reports\Materials\"
                sImagePath = gsSystemPath & "\Styles\Images\StripesPlaids\"

            Case "Spec"
                sReportPath = gsSystemPath & "\Styles\Reports\Specs\"
                sImagePath = gsSystemPath & "\Styles\Images\Specs\" & sBodyType & "\"

            Case "Sewing Spec"
                sReportPath = gsSystemPath & "\Styles\Reports\SewingSpecs\"
                sImagePath = gsSystemPath & "\Styles\Images\SewingSpecs\" & sBodyType & "\"

            Case "Pattern Spec"
                sReportPath = gsSystemPath & "\Styles\Reports\PatternSpecs\"
                sImagePath = gsSystemPath & "\Styles\Images\PatternSpecs\" & sBodyType & "\"

            Case "Costing"
                sReportPath = gsSystemPath & "\Styles\Reports\Costing\"

            Case "Layout"
                sReportPath = gsSystemPath & "\Styles\Layouts\"
                sImagePath = gsSystemPath & "\Styles\Images\Layouts\" & sBodyType & "\"

            Case "Chart" 'Added 6.2.0
                ' Charts keep both reports and photos under a body-type folder outside Styles,
                ' with photos in a Photos subfolder.
                sReportPath = gsSystemPath & "\Charts\" & sBodyType & "\"
                sImagePath = gsSystemPath & "\Charts\" & sBodyType & "\Photos\"

        End Select


    End Sub

    ''' <summary>
    ''' Builds the Word file path from the report type name; for example, "Dresses" gives
    ''' gsSystemPath\Contents\Summary\Dresses.docx. The file's existence is not checked.
    ''' </summary>
    Friend Sub GetDOCXPath(ByVal sReportType As String, ByRef sFileName As String)

        Dim sPath As String = gsSystemPath & "\Contents\Summary\"
        sFileName = sPath & sReportType & ".docx"

    End Sub

    ''' <summary>
    ''' Sets gsFileExt and gsFilePath from udtGlobal.PatternType and BodyType. Read both globals
    ''' only after this call, and call it again whenever either setting changes.
    ''' </summary>
    Friend Sub GetPatternFilePath()

        Dim sBodyType As String = ""

        Select Case udtGlobal.BodyType
            Case BodyTypeNum.Men
                sBodyType = "Men"
            Case BodyTypeNum.Children
                sBodyType = "Children"
            Case BodyTypeNum.Women
                sBodyType = "Women"
        End Select

        Select Case udtGlobal.PatternType

            Case PatternTypeNum.Base
                gsFileExt = ".gst"
                gsFilePath = gsSystemPath & "\Styles\Patterns\Base\" & sBodyType & "\"

            Case PatternTypeNum.Rules
                gsFileExt = ".rul"
                gsFilePath = gsSystemPath & "\Styles\Patterns\Rules\" & sBodyType & "\"

            Case PatternTypeNum.Tags
                gsFileExt = ".tag"
                gsFilePath = gsSystemPath & "\Styles\Patterns\Tags\" & sBodyType & "\"

            ' Client patterns use the .mtf extension and live in a Clients folder under Patterns.
            Case PatternTypeNum.MTf
                gsFileExt = ".mtf"
                gsFilePath = gsSystemPath & "\Styles\Patterns\Clients\" & sBodyType & "\"

            Case PatternTypeNum.Nests
                gsFileExt = ".grd"
                gsFilePath = gsSystemPath & "\Styles\Patterns\Nests\" & sBodyType & "\"

            ' Layout files sit outside Patterns, directly under Styles\Layouts.
            Case PatternTypeNum.Layout
                gsFileExt = ".lyt"
                gsFilePath = gsSystemPath & "\Styles\Layouts\" & sBodyType & "\"

            ' Any other pattern type falls back to the Base folder and the .gst extension.
            Case Else
                gsFileExt = ".gst"
                gsFilePath = gsSystemPath & "\Styles\Patterns\Base\" & sBodyType & "\"

        End Select

    End Sub


End Module
