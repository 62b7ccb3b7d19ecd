' Prepares two CAD controls, CAD2 and CAD3, for a garment preview. It clears both controls,
' applies the same text and display settings to each, and loads into both the .las symbol
' definition files that the current garment type needs. It then calls the routine that builds that
' type's drawing. Three loaders follow this one pattern, but each reads from its own drawings
' folder and handles its own set of garment types, chosen by the global giGarmentType. PrintStyle
' prints and deletes a temporary TempPrint.pat file in the Contents folder under gsSystemPath.
' CreateBlocks collapses one control's whole drawing into a single named symbol and saves it as a
' .pat file in that same folder.
Option Strict Off
Option Explicit On

Imports CADEngine.NET

''' <summary>
''' Declares no fields of its own. Every method here works through shared globals: CAD2 and CAD3,
''' giGarmentType, the three drawings paths, gsSystemPath, udtText, udtPrint and gbRetailMode.
''' Changing any of these before a call changes what the call loads, shows or prints.
''' </summary>
Module modShowAllPatterns

    ''' <summary>
    ''' Resets CAD2 and CAD3 and fills both with the symbol definitions for giGarmentType, reading
    ''' every file from gsWDrawingsPath. It finishes with the matching VELROVEXGet...Drawing call,
    ''' so that routine runs only after every file for its type is in both controls. Garment types
    ''' with no Case below, such as gnHISTORIC, gnSHIRT, gnINFANTS or gnTODDLERS, return with both
    ''' controls cleared and configured but with no symbols loaded and no drawing placed.
    ''' </summary>
    Friend Sub VELROVEXLoadDrawingSymbolFiles()

        Dim RetVal As Boolean
        ' Reassigned before each pair of loads. Each value is the folder global followed directly
        ' by a file name with no separator added, so the folder value must already end in one. For
        ' example, a folder value ending in Base\ gives ...Base\TopSymbols.las.
        Dim sSymbolFile As String

        ' The reset, the display setup and all the loads sit in one Try. An exception on any step
        ' skips every later load and the drawing call, while definitions already loaded into
        ' either control by then stay where they are.
        Try

            ' The reset runs in full on CAD2 and then on CAD3 before any file is read, so neither
            ' control starts this load holding entities from the garment shown before.
            CAD2.ClearDrawing()                 ' clear out the last symbol defs 
            CAD2.PurgeErased()                  ' get rid of the stuff we have erased
            CAD2.UnloadUnusedSymbolDefinitions()

            ' Construction points are switched off here and again in the display block below, for
            ' both CAD2 and CAD3. Showing them would therefore need both calls on each control
            ' changed.
            CAD2.SetConstructionPoint(False)
            CAD3.ClearDrawing()                 ' clear out the last symbol defs 
            CAD3.PurgeErased()                  ' get rid of the stuff we have erased

            CAD3.UnloadUnusedSymbolDefinitions()
            CAD3.SetConstructionPoint(False)

            ' Both controls take their text height from the shared udtText, so setting
            ' udtText.TextHeight before calling any loader changes the text size on both previews.
            ' The first argument is always passed as -1.
            CAD2.SetTextHeight(-1, udtText.TextHeight)  ' Change text size 
            CAD2.SetConstructionPoint(False)
            ' Preview mode on, scroll bars hidden and handle points off are repeated for CAD3 with
            ' the same values. A display setting changed for one control should be changed for the
            ' other so the two stay alike.
            CAD2.SetPreviewMode(True)
            CAD2.ShowScrollBars(False)
            CAD2.SetHandlePoint(False)                  ' get rid of the handle points

            ' CAD3 gets exactly the text height and display switches that CAD2 got. Nothing is set
            ' on one control and not on the other.
            CAD3.SetTextHeight(-1, udtText.TextHeight)  ' Change text size 
            CAD3.SetConstructionPoint(False)
            CAD3.SetPreviewMode(True)
            CAD3.ShowScrollBars(False)
            CAD3.SetHandlePoint(False)                  ' get rid of the handle points

            ' giGarmentType picks the list of files to load. There is no Case Else, so a value not
            ' listed here leaves both controls empty after the reset and the method returns
            ' without raising any error.
            Select Case (giGarmentType)

                ' Accessories need a single symbol file, which is loaded into both controls before
                ' VELROVEXGetAccessoriesDrawing runs.
                Case gnACCESSORY
                    sSymbolFile = gsWDrawingsPath & "BoutiqueAccessories.las"
                    ' Each file goes into CAD2 and then CAD3, so both controls hold the same
                    ' definitions. The Boolean result is stored in RetVal and overwritten by the
                    ' next call. Loading therefore continues to the next file and to the drawing
                    ' call whatever a load returns, and only an exception ends the sequence early.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Accessories drawing
                    VELROVEXGetAccessoriesDrawing()

                ' Blouse loads twelve files in this order: top, dart, neckline, collar, raglan
                ' collar, lapel collar, sleeve, sleeve cuff, pocket, skirt, hemline and sideseam.
                ' The blouse drawing is placed only after all twelve are in both controls.
                Case gnBLOUSE

                    ' --- TOP TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "TopSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "CollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "RaglanCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "LapelCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveCuffSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)
                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    'get the blouse drawing
                    VELROVEXGetBlouseDrawing()

                ' Dress loads exactly the same twelve files in the same order as blouse; only the
                ' final drawing routine differs. A file added to one of these lists has to be
                ' added to the other by hand if the two are to keep matching.
                Case gnDRESS

                    ' --- TOP TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "TopSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "CollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "RaglanCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "LapelCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveCuffSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' Get the dress drawing
                    VELROVEXGetDressDrawing()

                ' Jacket starts with the same twelve-file list as blouse and dress, in the same
                ' order, before VELROVEXGetJacketDrawing runs.
                Case gnJACKET

                    ' --- TOP TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "TopSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "CollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "RaglanCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "LapelCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveCuffSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the jacket drawing
                    VELROVEXGetJacketDrawing()

                ' Jumpsuit loads the top and dart files, then the pant and pant hemline files,
                ' then the neckline through pocket files and finally sideseam. It loads neither
                ' SkirtSymbols.las nor HemlineSymbols.las.
                Case gnJUMPSUIT
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "TopSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PantSymbols.las"
                    ' Throughout this method, PantSymbols.las is loaded before PantHemlines.las in
                    ' each case that uses both: jumpsuit, pants and activewear.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS HEMLINES
                    sSymbolFile = gsWDrawingsPath & "PantHemlines.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SHEATH/JUMPSUIT NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "CollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "RaglanCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "LapelCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveCuffSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the jumpsuit drawing for symbol files
                    VELROVEXGetJumpsuitDrawing()

                ' Pants needs only four files: pant, dart, pant hemline and pocket symbols. No
                ' top, collar or sleeve definitions are loaded for this type.
                Case gnPANTS
                    ' --- REAR PANTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PantSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS HEMLINES
                    sSymbolFile = gsWDrawingsPath & "PantHemlines.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)
                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the pant drawing for symbol files
                    VELROVEXGetPantsDrawing()

                ' Sheath loads the same twelve files in the same order as blouse and dress. Its
                ' neckline file is the shared NecklineSymbols.las that those cases also read.
                Case gnSHEATH
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "TopSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SHEATH NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "CollarSymbols.las"

                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "RaglanCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "LapelCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveCuffSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Sheath drawing for symbol files
                    VELROVEXGetSheathDrawing()

                ' Skirt loads five files, with the skirt file first, followed by dart, hemline,
                ' pocket and sideseam. No top, neckline or sleeve file is loaded.
                Case gnSKIRT
                    ' --- SKIRTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Skirt drawing for symbol files
                    VELROVEXGetSkirtDrawing()

                ' Foundation is the only case in this method whose files all carry the PMV prefix.
                ' It loads three of them: foundation, bra and panty symbols.
                Case gnFOUNDATION
                    ' --- FOUNDATION TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVFoundationSymbols.las"
                    ' PMVFoundationSymbols.las and PMVBraSymbols.las are read only in this case.
                    ' PMVPantySymbols.las is also loaded by the activewear and swimwear cases.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- BRA TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVBraSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANTY TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVPantySymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the foundation drawing for symbol files
                    VELROVEXGetFoundationDrawing()

                ' Activewear has the longest file list in this method, fourteen files. Its top and
                ' skirt or short definitions come from PMVTopSymbols.las and
                ' PMVActivewearSkirtSymbols.las rather than TopSymbols.las and SkirtSymbols.las.
                ' It also adds the pant, pant hemline and PMV panty files, and it leaves out the
                ' lapel collar file.
                Case gnACTIVEWEAR
                    ' --- Activewear Top TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVTopSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- Activewear Skirt/Short TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVActivewearSkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PantSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS HEMLINES
                    sSymbolFile = gsWDrawingsPath & "PantHemlines.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "CollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "RaglanCollarSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SleeveCuffSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PocketSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANTY TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVPantySymbols.las"
                    ' Activewear is the only case here that loads both the pant files and the PMV
                    ' panty file.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "SideseamSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Activewear drawing for symbol files
                    VELROVEXGetActivewearDrawing()

                ' Swimwear loads three files: the PMV swimwear file, the shared neckline file and
                ' the PMV panty file.
                Case gnSWIMWEAR
                    ' --- SWIMWEAR TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVSwimwearSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANTY TEMPLATES
                    sSymbolFile = gsWDrawingsPath & "PMVPantySymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the SwimWear drawing for symbol files
                    VELROVEXGetSwimwearDrawing()

            End Select

        Catch ex As Exception

            ' a trappable error occured so lets take a little look
            Dim thisMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()

            ' The method name is read by reflection at run time, so the report carries the current
            ' name of this method. This loader reports through GeneralError, while the VELSANIA
            ' loader below uses GeneralErrorNoDialog.
            GeneralError(thisMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same reset, display setup and load-into-both-controls sequence as
    ''' VELROVEXLoadDrawingSymbolFiles. Every file comes from gsCDrawingsPath, and each name is
    ''' built from a base name with the ".las" extension appended as a separate literal. It ends
    ''' with the matching VELSANIAGet...Drawing call.
    ''' </summary>
    Friend Sub VELSANIALoadDrawingSymbolFiles()

        Dim RetVal As Boolean
        Dim sSymbolFile As String

        ' As in the other loaders, one Try covers everything. An exception partway through leaves
        ' the files loaded so far in place and skips the VELSANIAGet...Drawing call.
        Try

            ' The reset is the same CAD2-then-CAD3 sequence as in the first loader, and it runs
            ' before any file from gsCDrawingsPath is read. The three copies should be kept in
            ' step if the reset changes.
            CAD2.ClearDrawing()                 ' clear out the last symbol defs 
            CAD2.PurgeErased()                  ' get rid of the stuff we have erased
            CAD2.UnloadUnusedSymbolDefinitions()

            CAD2.SetConstructionPoint(False)
            CAD3.ClearDrawing()                 ' clear out the last symbol defs 
            CAD3.PurgeErased()                  ' get rid of the stuff we have erased

            CAD3.UnloadUnusedSymbolDefinitions()
            CAD3.SetConstructionPoint(False)

            ' All three loaders read the same udtText.TextHeight, so the text size cannot differ
            ' between them unless this shared value is changed between calls.
            CAD2.SetTextHeight(-1, udtText.TextHeight)  ' Change text size 
            CAD2.SetConstructionPoint(False)
            CAD2.SetPreviewMode(True)
            CAD2.ShowScrollBars(False)
            CAD2.SetHandlePoint(False)                  ' get rid of the handle points

            CAD3.SetTextHeight(-1, udtText.TextHeight)  ' Change text size 
            CAD3.SetConstructionPoint(False)
            CAD3.SetPreviewMode(True)
            CAD3.ShowScrollBars(False)
            CAD3.SetHandlePoint(False)                  ' get rid of the handle points

            ' The dispatch has no Case for gnSHEATH, gnFOUNDATION, gnACTIVEWEAR, gnSHIRT or
            ' gnHISTORIC. Those values end with both controls cleared, nothing loaded and no
            ' drawing placed.
            Select Case (giGarmentType)

                Case gnACCESSORY
                    ' Appending ".las" separately gives the same string as one combined literal,
                    ' for example gsCDrawingsPath followed by ChildAccessories.las.
                    sSymbolFile = gsCDrawingsPath & "ChildAccessories" & ".las"
                    ' Loaded into both controls before VELSANIAGetAccessoriesDrawing runs, as with
                    ' every file in this method.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Accessories drawing
                    VELSANIAGetAccessoriesDrawing()

                ' Blouse uses the same twelve base names, in the same order, as the blouse case of
                ' the first loader, but reads them from gsCDrawingsPath.
                Case gnBLOUSE
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRT TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SkirtSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)
                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SideseamSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the blouse drawing
                    VELSANIAGetBlouseDrawing()

                ' Dress, like blouse, loads the full twelve-file list from gsCDrawingsPath and
                ' differs only in its drawing call.
                Case gnDRESS
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRT TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SkirtSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)
                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SideseamSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the dress drawing
                    VELSANIAGetDressDrawing()

                ' Jacket loads the same twelve files once each, ending with SideseamSymbols.las,
                ' before VELSANIAGetJacketDrawing runs.
                Case gnJACKET
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRT TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SkirtSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)
                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SideseamSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the jacket drawing
                    VELSANIAGetJacketDrawing()

                ' Jumpsuit loads thirteen files. These are the twelve of the first loader's
                ' jumpsuit list in the same order, plus PantySymbols.las at the end. Here the
                ' panty file has no PMV prefix.
                Case gnJUMPSUIT
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PantSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS HEMLINES
                    sSymbolFile = gsCDrawingsPath & "PantHemlines" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)
                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SideseamSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANTY TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PantySymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' Get the jumpsuit drawing
                    VELSANIAGetJumpsuitDrawing()

                ' Pants uses the same four base names in the same order as the pants cases of the
                ' other two loaders: pant, dart, pant hemline and pocket.
                Case gnPANTS
                    ' --- REAR PANTS TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PantSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- REAR PANTS HEMLINES
                    sSymbolFile = gsCDrawingsPath & "PantHemlines" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the pant drawing for symbol files
                    VELSANIAGetPantsDrawing()

                ' Skirt matches the first loader's five-file skirt list and order, read from
                ' gsCDrawingsPath.
                Case gnSKIRT
                    ' --- SKIRT TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SkirtSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SIDESEAM TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SideseamSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Skirt drawing for symbol files
                    VELSANIAGetSkirtDrawing()

                ' Swimwear loads two files, SwimwearSymbols.las and PantySymbols.las. Unlike the
                ' first loader's swimwear case, it loads no neckline file and uses names without
                ' the PMV prefix.
                Case gnSWIMWEAR
                    ' --- SWIMWEAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SwimwearSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANTY TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PantySymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Kids SwimWear drawing for symbol files
                    VELSANIAGetSwimwearDrawing()

                ' Infants loads ten files, starting with the shared top file. The order differs
                ' from the blouse list: hemline comes before raglan collar and sleeve cuff. There
                ' is no dart, lapel collar or skirt file.
                Case gnINFANTS
                    ' --- TOPS TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- INFANTS TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "InfantSymbols" & ".las"
                    ' InfantSymbols.las is read only in this case, right after the top file.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE SEAM TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SideseamSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Infants drawing for symbol files
                    VELSANIAGetInfantsDrawing()

                ' Toddlers takes its top, skirt, pant and pocket definitions from the four
                ' Toddler-prefixed files, which are read only here. Neckline, collar, sleeve,
                ' raglan collar, lapel collar and sleeve cuff come from the shared child files.
                ' That makes ten files in all, with no dart, hemline or sideseam file.
                Case gnTODDLERS
                    ' --- TODDLER TOPS TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "ToddlerSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SKIRT TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "ToddlerSkirtSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANT TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "ToddlerPantSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "ToddlerPocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL COLLAR TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsCDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the ToddlerWear drawing for symbol files
                    VELSANIAGetToddlersDrawing()
            End Select

        Catch ex As Exception

            ' a trappable error occured so lets take a little look
            Dim thisMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()

            ' This is the only method in the module that reports through GeneralErrorNoDialog; the
            ' other loaders, PrintStyle and CreateBlocks all call GeneralError. The name passed is
            ' still read by reflection.
            GeneralErrorNoDialog(thisMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' A third loader with the same reset and display setup, reading from gsMDrawingsPath. Its
    ''' cases are accessory, historic, shirt, jacket, jumpsuit and pants. Any other garment type,
    ''' such as gnBLOUSE or gnDRESS, ends with cleared controls and no drawing.
    ''' </summary>
    Friend Sub CYVERALoadDrawingSymbolFiles()

        Dim RetVal As Boolean
        Dim sSymbolFile As String

        Try

            ' The same CAD2-then-CAD3 reset as in the other two loaders. All three copies have to
            ' change together if the controls are to be prepared alike.
            CAD2.ClearDrawing()                 ' clear out the last symbol defs 
            CAD2.PurgeErased()                  ' get rid of the stuff we have erased
            CAD2.UnloadUnusedSymbolDefinitions()

            CAD2.SetConstructionPoint(False)
            CAD3.ClearDrawing()                 ' clear out the last symbol defs 
            CAD3.PurgeErased()                  ' get rid of the stuff we have erased

            CAD3.UnloadUnusedSymbolDefinitions()
            CAD3.SetConstructionPoint(False)

            ' The display settings here match the other two loaders value for value.
            CAD2.SetTextHeight(-1, udtText.TextHeight)  ' Change text size 
            CAD2.SetConstructionPoint(False)
            CAD2.SetPreviewMode(True)
            CAD2.ShowScrollBars(False)
            CAD2.SetHandlePoint(False)                  ' get rid of the handle points

            CAD3.SetTextHeight(-1, udtText.TextHeight)  ' Change text size 
            CAD3.SetConstructionPoint(False)
            CAD3.SetPreviewMode(True)
            CAD3.ShowScrollBars(False)
            CAD3.SetHandlePoint(False)                  ' get rid of the handle points

            Select Case (giGarmentType)

                Case gnACCESSORY
                    ' Accessories for this loader come from MensAccessories.las under
                    ' gsMDrawingsPath, which is separate from the accessory files of the other two
                    ' loaders.
                    sSymbolFile = gsMDrawingsPath & "MensAccessories" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the Accessories drawing
                    CYVERAGetAccessoriesDrawing()


                ' Historic is the only case in the module whose files sit in a subfolder,
                ' Historic, under gsMDrawingsPath. It is also the only case that ends with
                ' PlaceStyleDrawing("Historic") rather than a per-type Get...Drawing routine. It
                ' loads eight files, including its own foundation and accessories symbol files.
                Case gnHISTORIC
                    ' ***** Top Symbols *****
                    sSymbolFile = gsMDrawingsPath & "Historic\TopSymbols.las"
                    ' The subfolder and a backslash sit inside the literal, so the folder global
                    ' still has to end in a separator. For example, a folder ending in Base\ gives
                    ' ...Base\Historic\TopSymbols.las.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ***** Foundation Symbols *****
                    sSymbolFile = gsMDrawingsPath & "Historic\FoundationSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ***** Dart Symbols *****
                    sSymbolFile = gsMDrawingsPath & "Historic\DartSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ****** Neckline Symbols  *****
                    sSymbolFile = gsMDrawingsPath & "Historic\NecklineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ****** Sleeve Symbols  *****
                    sSymbolFile = gsMDrawingsPath & "Historic\SleeveSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ***** Skirt Symbols *****
                    sSymbolFile = gsMDrawingsPath & "Historic\SkirtSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ***** Hemline Symbols *****
                    sSymbolFile = gsMDrawingsPath & "Historic\HemlineSymbols.las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' ***** Accessories Symbols **** 
                    sSymbolFile = gsMDrawingsPath & "Historic\AccessoriesSymbols.las"
                    ' AccessoriesSymbols.las is read from the Historic subfolder and is not the
                    ' MensAccessories.las file used by the accessory case.
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the historic drawing
                    PlaceStyleDrawing("Historic")

                ' Shirt loads ten files. They are the blouse list without the skirt and sideseam
                ' files, in the same relative order, ending with HemlineSymbols.las.
                Case gnSHIRT
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the shirt drawing
                    CYVERAGetShirtDrawing()

                ' Jacket in this loader uses the same ten files in the same order as shirt, not
                ' the twelve-file jacket list of the other two loaders.
                Case gnJACKET
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "HemlineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' Get the jacket drawing
                    CYVERAGetJacketDrawing()

                ' Jumpsuit loads eleven files: top and dart, pant and pant hemline, then neckline
                ' through pocket. Unlike the jumpsuit cases of the other two loaders, it has no
                ' sideseam file.
                Case gnJUMPSUIT
                    ' --- TOP TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "TopSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- PANTS TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PantSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PantHemlines" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- NECKLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "NecklineSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- COLLAR TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "CollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- RAGLAN SLEEVE COLLAR TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "RaglanCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- LAPEL TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "LapelCollarSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "SleeveSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- SLEEVE CUFF TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "SleeveCuffSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' Get the jumpsuit drawing
                    CYVERAGetJumpsuitDrawing()

                ' Pants loads the same four base names as the other pants cases, this time from
                ' gsMDrawingsPath.
                Case gnPANTS
                    ' --- PANTS TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PantSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- DART TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "DartSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' --- HEMLINE TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PantHemlines" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)

                    ' --- POCKET TEMPLATES
                    sSymbolFile = gsMDrawingsPath & "PocketSymbols" & ".las"
                    RetVal = CAD2.LoadDXFDefs(sSymbolFile)
                    RetVal = CAD3.LoadDXFDefs(sSymbolFile)


                    ' Get the pants drawing
                    CYVERAGetPantsDrawing()

            End Select

        Catch ex As Exception

            ' a trappable error occured so lets take a little look
            Dim thisMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()

            GeneralError(thisMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Prints the temporary TempPrint.pat file in the Contents folder through frmPrint.CADAll, then
    ''' deletes it. The method reads that file but does not create it. CreateBlocks called with
    ''' sSymName "TempPrint" saves to exactly this path.
    ''' </summary>
    Friend Sub PrintStyle()

        ' gsSystemPath is joined with a leading backslash. A system path ending in App therefore
        ' gives ...App\Contents\TempPrint.pat.
        Dim sPatFile As String = gsSystemPath & "\Contents\" & "TempPrint.pat"

        ' The help page is generated first, outside the retail check, so it is built on every
        ' call. This happens before gsPrintHelpHTML is handed to the print control below.
        Try

            ' For May 2012 HTML Help update
            Call GeneratePrintScreenHelpHTML()

            ' Printing happens only in retail mode; otherwise the method just generates the help
            ' page and deletes the file. The deletion runs in both cases. If any print call
            ' throws, control jumps to the Catch and the deletion is skipped, so the file stays
            ' where it is.
            If gbRetailMode Then

                ' The print scale is forced to 0 in the shared udtPrint before being passed on.
                ' Any scale stored there earlier is overwritten on every retail print, and later
                ' readers of udtPrint.PrintScale see 0.
                udtPrint.PrintScale = 0
                ' Help file, scale, all-to-black and line width are all pushed to CADAll before
                ' the setup dialog and the option switches are enabled. AllToBlack and LineWidth
                ' pass through from udtPrint unchanged.
                frmPrint.CADAll.SetPrintHelpFile(gsPrintHelpHTML)
                frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)

                ' we are doing 1 per selected part, so put the print setup dialog up
                frmPrint.CADAll.SetPrintSetup(True)

                ' now user can set scale
                frmPrint.CADAll.EnablePrintScale(True)

                ' allow user to select tile or not select
                frmPrint.CADAll.EnableTileSelect(True)

                ' allow user to select piece or not select
                frmPrint.CADAll.EnablePieceSelect(True)

                ' determine if marks will print
                If (udtPrint.PrintMarks = True) Then
                    ' With marks on, the stored udtPrint.PrintMarkStyle is sent. With marks off,
                    ' -1 is sent instead and udtPrint.PrintMarkStyle itself is not changed, so it
                    ' is still there for the next print.
                    frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                Else
                    frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                End If

                ' and print it
                frmPrint.CADAll.PrintFile((sPatFile))

            End If

            ' delete the temp file
            Kill(sPatFile)

        Catch ex As Exception

            ' a trappable error occured so lets take a little look
            Dim thisMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()

            ' Kill raises an exception when TempPrint.pat does not exist. Calling PrintStyle
            ' without the file therefore ends here with a GeneralError report, in retail mode or
            ' not.
            GeneralError(thisMethod.Name, ex)

        End Try

    End Sub
    ' **********************************************************************************
    '   Module.....: modShowAllPatterns
    '
    '   Function...: CreateBlocks
    '
    '   Purpose....: Save the drawing as a symbol block into a separate .pat file
    ' 
    '                
    '   Input......:  sSymName
    '                 gCAD
    '
    '   Output.....: None
    ' **********************************************************************************
    Friend Sub CreateBlocks(ByVal sSymName As String, ByVal gCAD As CADControl)

        ' Receives the flag from each control call in turn; each call overwrites the value left by
        ' the one before.
        Dim ret As Boolean
        ' Holds only the Contents folder at first; the symbol name and .pat extension are appended
        ' just before saving. For example, sSymName "TempPrint" gives gsSystemPath &
        ' "\Contents\TempPrint.pat", the same file PrintStyle prints and deletes.
        Dim sPatFile As String = gsSystemPath & "\Contents\"
        ' One Try covers all steps. If any step throws, the later steps, including the save, are
        ' skipped, and gCAD keeps whatever state the completed steps left.
        Try
            ' Unused definitions are unloaded and erased entities purged before anything is
            ' selected. The unload comes before the purge here, the reverse of the order used in
            ' the loaders.
            gCAD.UnloadUnusedSymbolDefinitions()
            gCAD.PurgeErased()

            ' Everything is selected first so that the explode which follows covers the whole
            ' drawing rather than any earlier partial selection.
            ret = gCAD.SelectAll

            '--- will delete existing symbols ---
            gCAD.ExplodeTool()

            '--- will create new symbol ---
            ret = gCAD.SelectAll
            ' The drawing is selected again after the explode, and that full selection becomes one
            ' symbol named sSymName. The reference point is left to the control rather than passed
            ' in.
            ret = gCAD.SymbolCreateAutoRefPoint(sSymName)
            ' Selection is cleared before zooming and saving, so gCAD is left with nothing
            ' selected when the method returns normally.
            ret = gCAD.DeSelectAll

            'zoom to everything
            gCAD.ZoomAllTool()

            ' sSymName is used verbatim as the file name, so it must hold only characters allowed
            ' in a file name. A name already used overwrites that .pat file if SaveLAS replaces
            ' existing files.
            sPatFile = sPatFile & sSymName & ".pat"

            ' The file is written with SaveLAS even though it has a .pat extension. The returned
            ' flag is left in ret, so a save that returns False ends the method without any
            ' report; only an exception reaches GeneralError.
            ret = gCAD.SaveLAS(sPatFile)

        Catch ex As Exception

            ' a trappable error occured so lets take a little look
            Dim thisMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()

            GeneralError(thisMethod.Name, ex)

        End Try

    End Sub

End Module
