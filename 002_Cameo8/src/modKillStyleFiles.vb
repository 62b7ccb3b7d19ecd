''' <summary>
''' Deletes files that belong to the current style, plus a set of HTML pages, from folders under
''' gsSystemPath. Which files to delete is read from shared global records rather than passed in as
''' parameters. The three style routines build each path from udtGlobal.BodyType, which picks a
''' Women, Men or Children subfolder, and from udtStyle.StyleNum or names held in udtCosting and
''' udtSpecSheet, so those records must describe the target style before any routine is called.
''' Every Kill is preceded by a File.Exists check, so a missing file is skipped rather than raising
''' an error. No routine returns a value or reports which files it removed.
''' </summary>
Module modKillStyleFiles

    ''' <summary>
    ''' Removes a fixed list of sixteen page files from Contents\HTML. Each page has its own check
    ''' and delete, so a page that is absent is simply passed over, and adding a page means adding
    ''' another block.
    ''' </summary>
    Friend Sub KillTempFiles()

        ' Kill raises an error when no file matches its path, so the Exists check comes before
        ' each Kill here.
        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Style.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Style.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Vendor.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Vendor.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Client.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Client.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Chart.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Chart.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Material.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Material.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Stripe.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Stripe.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Spec.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Spec.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\SewingSpec.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\SewingSpec.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Costing.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Costing.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Setting.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Setting.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Help.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Help.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Layout.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Layout.htm")
        End If
        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Measure.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Measure.htm")
        End If


        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Defaults.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Defaults.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Summary.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Summary.htm")
        End If

        If System.IO.File.Exists(gsSystemPath & "\Contents\HTML\Viewer.htm") = True Then
            Kill(gsSystemPath & "\Contents\HTML\Viewer.htm")
        End If

    End Sub

    ''' <summary>
    ''' Deletes only the base pattern sheet (.gst) of the current style. Unlike KillStyleFiles, any
    ''' BodyType other than 1 or 2 falls through to the Women folder, so a value such as 0 or 5
    ''' still yields a path. For example, BodyType 1 with StyleNum A100 gives
    ''' Styles\Patterns\Base\Men\A100.gst.
    ''' </summary>
    Friend Sub KillPatternSheetFile()

        Dim sFolder As String

        Select Case udtGlobal.BodyType
            Case 1
                sFolder = gsSystemPath & "\Styles\Patterns\Base\Men\" & udtStyle.StyleNum & ".gst"
            Case 2
                sFolder = gsSystemPath & "\Styles\Patterns\Base\Children\" & udtStyle.StyleNum & ".gst"
            Case Else
                sFolder = gsSystemPath & "\Styles\Patterns\Base\Women\" & udtStyle.StyleNum & ".gst"
        End Select

        If System.IO.File.Exists(sFolder) = True Then
            Kill(sFolder)
        End If

    End Sub

    ''' <summary>
    ''' Each Select below sets sFolder to one of the style's pattern files (sheet, tags, rules,
    ''' nest), which is deleted after its block.
    ''' </summary>
    Friend Sub KillStyleFiles()

        Dim sFolder As String

        ' Starting value matters when BodyType is not 0, 1 or 2: no Case then matches, and sFolder
        ' keeps this value through all four checks below.
        sFolder = ""

        ' BodyType 0, 1 and 2 select the Women, Men and Children folders. The same mapping is
        ' repeated for the tag, rule and nest files below, so the four paths differ only by top
        ' folder and extension.
        Select Case udtGlobal.BodyType
            Case 0
                sFolder = gsSystemPath & "\Styles\Patterns\Base\Women\" & udtStyle.StyleNum & ".gst"
            Case 1
                sFolder = gsSystemPath & "\Styles\Patterns\Base\Men\" & udtStyle.StyleNum & ".gst"
            Case 2
                sFolder = gsSystemPath & "\Styles\Patterns\Base\Children\" & udtStyle.StyleNum & ".gst"
        End Select
        ' For BodyType 0 to 2 this is the same .gst file that KillPatternSheetFile removes.
        If System.IO.File.Exists(sFolder) = True Then Kill(sFolder)

        Select Case udtGlobal.BodyType
            Case 0
                sFolder = gsSystemPath & "\Styles\Patterns\Tags\Women\" & udtStyle.StyleNum & ".tag"
            Case 1
                sFolder = gsSystemPath & "\Styles\Patterns\Tags\Men\" & udtStyle.StyleNum & ".tag"
            Case 2
                sFolder = gsSystemPath & "\Styles\Patterns\Tags\Children\" & udtStyle.StyleNum & ".tag"
        End Select
        If System.IO.File.Exists(sFolder) = True Then Kill(sFolder)

        Select Case udtGlobal.BodyType
            Case 0
                sFolder = gsSystemPath & "\Styles\Patterns\Rules\Women\" & udtStyle.StyleNum & ".rul"
            Case 1
                sFolder = gsSystemPath & "\Styles\Patterns\Rules\Men\" & udtStyle.StyleNum & ".rul"
            Case 2
                sFolder = gsSystemPath & "\Styles\Patterns\Rules\Children\" & udtStyle.StyleNum & ".rul"
        End Select
        If System.IO.File.Exists(sFolder) = True Then Kill(sFolder)

        Select Case udtGlobal.BodyType
            Case 0
                ' Example: BodyType 2 with StyleNum K7 gives
                ' Styles\Patterns\Nests\Children\K7.grd.
                sFolder = gsSystemPath & "\Styles\Patterns\Nests\Women\" & udtStyle.StyleNum & ".grd"
            Case 1
                sFolder = gsSystemPath & "\Styles\Patterns\Nests\Men\" & udtStyle.StyleNum & ".grd"
            Case 2
                sFolder = gsSystemPath & "\Styles\Patterns\Nests\Children\" & udtStyle.StyleNum & ".grd"
        End Select

        If System.IO.File.Exists(sFolder) = True Then
            Kill(sFolder)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the generated reports and images tied to the current style, costing and spec sheet.
    ''' Report files are named from StyleNum, udtCosting.Name or udtSpecSheet.Name with .docx and
    ''' .pdf extensions. Sketch, tech drawing and spec images use file names stored in the records
    ''' instead.
    ''' </summary>
    Friend Sub KillStyleReports()

        Dim sFolder As String
        ' Initialised because a BodyType outside 0 to 2 leaves it unassigned by the first Select.
        ' Each later Select then keeps whatever folder was set before it.
        Dim startFolder As String = ""

        sFolder = gsSystemPath & "\Styles\Reports\Styles\"

        If System.IO.File.Exists(sFolder & udtStyle.StyleNum & ".docx") = True Then
            Kill(sFolder & udtStyle.StyleNum & ".docx")
        End If

        If System.IO.File.Exists(sFolder & udtStyle.StyleNum & ".pdf") = True Then
            Kill(sFolder & udtStyle.StyleNum & ".pdf")
        End If

        Select Case udtGlobal.BodyType
            Case 0
                startFolder = gsSystemPath & "\Styles\Images\Sketches\Women\"
            Case 1
                startFolder = gsSystemPath & "\Styles\Images\Sketches\Men\"
            Case 2
                startFolder = gsSystemPath & "\Styles\Images\Sketches\Children\"
        End Select

        ' udtStyle.Sketch is used as a complete file name, extension included, since nothing is
        ' appended to it; TechDrawing below is handled the same way.
        If System.IO.File.Exists(startFolder & udtStyle.Sketch) = True Then
            Kill(startFolder & udtStyle.Sketch)
        End If

        Select Case udtGlobal.BodyType
            Case 0
                startFolder = gsSystemPath & "\TechDrawings\Women\"
            Case 1
                startFolder = gsSystemPath & "\TechDrawings\Men\"
            Case 2
                startFolder = gsSystemPath & "\TechDrawings\Children\"
        End Select

        If System.IO.File.Exists(startFolder & udtStyle.TechDrawing) = True Then
            Kill(startFolder & udtStyle.TechDrawing)
        End If

        sFolder = gsSystemPath & "\Styles\Reports\Costing\"

        ' Costing reports are keyed by udtCosting.Name, not by StyleNum, so only the costing
        ' currently held in that record is removed.
        If System.IO.File.Exists(sFolder & udtCosting.Name & ".docx") = True Then
            Kill(sFolder & udtCosting.Name & ".docx")
        End If

        If System.IO.File.Exists(sFolder & udtCosting.Name & ".pdf") = True Then
            Kill(sFolder & udtCosting.Name & ".pdf")
        End If

        sFolder = gsSystemPath & "\Styles\Reports\Specs\"

        If System.IO.File.Exists(sFolder & udtSpecSheet.Name & ".docx") = True Then
            Kill(sFolder & udtSpecSheet.Name & ".docx")
        End If

        If System.IO.File.Exists(sFolder & udtSpecSheet.Name & ".pdf") = True Then
            Kill(sFolder & udtSpecSheet.Name & ".pdf")
        End If

        startFolder = gsSystemPath & "\Styles\Images\Specs\"

        ' The same Image1 to Image3 names are deleted here under Specs and again under SewingSpecs
        ' below, so both folders lose files of those names.
        If System.IO.File.Exists(startFolder & udtSpecSheet.Image1) = True Then
            Kill(startFolder & udtSpecSheet.Image1)
        End If
        If System.IO.File.Exists(startFolder & udtSpecSheet.Image2) = True Then
            Kill(startFolder & udtSpecSheet.Image2)
        End If
        If System.IO.File.Exists(startFolder & udtSpecSheet.Image3) = True Then
            Kill(startFolder & udtSpecSheet.Image3)
        End If

        sFolder = gsSystemPath & "\Styles\Reports\SewingSpecs\"

        ' Sewing reports reuse the spec sheet name with a _Sewing suffix. For example, name S1
        ' gives S1_Sewing.docx and S1_Sewing.pdf.
        If System.IO.File.Exists(sFolder & udtSpecSheet.Name & "_Sewing.docx") = True Then
            Kill(sFolder & udtSpecSheet.Name & "_Sewing.docx")
        End If

        If System.IO.File.Exists(sFolder & udtSpecSheet.Name & "_Sewing.pdf") = True Then
            Kill(sFolder & udtSpecSheet.Name & "_Sewing.pdf")
        End If

        startFolder = gsSystemPath & "\Styles\Images\SewingSpecs\"

        If System.IO.File.Exists(startFolder & udtSpecSheet.Image1) = True Then
            Kill(startFolder & udtSpecSheet.Image1)
        End If
        If System.IO.File.Exists(startFolder & udtSpecSheet.Image2) = True Then
            Kill(startFolder & udtSpecSheet.Image2)
        End If
        If System.IO.File.Exists(startFolder & udtSpecSheet.Image3) = True Then
            Kill(startFolder & udtSpecSheet.Image3)
        End If

        Select Case udtGlobal.BodyType
            Case 0
                startFolder = gsSystemPath & "\Styles\Images\Patterns\Women\"
            Case 1
                startFolder = gsSystemPath & "\Styles\Images\Patterns\Men\"
            Case 2
                startFolder = gsSystemPath & "\Styles\Images\Patterns\Children\"
        End Select

        ' Pattern, nest and layout images are named from StyleNum plus a fixed suffix and .png.
        ' For example, A100 gives A100_Pattern.png.
        If System.IO.File.Exists(startFolder & udtStyle.StyleNum & "_Pattern.png") = True Then
            Kill(startFolder & udtStyle.StyleNum & "_Pattern.png")
        End If

        Select Case udtGlobal.BodyType
            Case 0
                startFolder = gsSystemPath & "\Styles\Images\MTF\Women\"
            Case 1
                startFolder = gsSystemPath & "\Styles\Images\MTF\Men\"
            Case 2
                startFolder = gsSystemPath & "\Styles\Images\MTF\Children\"
        End Select

        ' Example: BodyType 0 with StyleNum A100 gives Styles\Images\Nests\Women\A100_Nest.png.
        Select Case udtGlobal.BodyType
            Case 0
                startFolder = gsSystemPath & "\Styles\Images\Nests\Women\"
            Case 1
                startFolder = gsSystemPath & "\Styles\Images\Nests\Men\"
            Case 2
                startFolder = gsSystemPath & "\Styles\Images\Nests\Children\"
        End Select

        If System.IO.File.Exists(startFolder & udtStyle.StyleNum & "_Nest.png") = True Then
            Kill(startFolder & udtStyle.StyleNum & "_Nest.png")
        End If

        Select Case udtGlobal.BodyType
            Case 0
                startFolder = gsSystemPath & "\Styles\Images\Layouts\Women\"
            Case 1
                startFolder = gsSystemPath & "\Styles\Images\Layouts\Men\"
            Case 2
                startFolder = gsSystemPath & "\Styles\Images\Layouts\Children\"
        End Select

        ' The layout image is the last file removed. Its folder follows the same BodyType mapping
        ' as the pattern and nest images.
        If System.IO.File.Exists(startFolder & udtStyle.StyleNum & "_Layout.png") = True Then
            Kill(startFolder & udtStyle.StyleNum & "_Layout.png")
        End If

    End Sub

End Module
